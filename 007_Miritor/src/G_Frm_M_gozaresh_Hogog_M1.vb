' Builds a payroll-items report in DataGridView1 from the choices on G_Frm_M_gozaresh_Hogog1 and
' the items ticked on F1_Frm_AvamelHogog, and turns that grid into Crystal Reports reports, pay
' slips and a paged printout. On Load, FrmLodeAsli reads year and month, joins the ticked items
' into the SQL condition shart1, calls frm_lode_aval to lay out the columns and then lode to fill
' one row per employee from the database. Column Names and Tags carry each item's type letter, and
' the print routines sort columns into report slots by that first letter and by a few fixed names.
' The combo c3 switches between a month layout (index 0) and a per-item layout (index 1), and the
' methods reread the parameter form's controls each time instead of keeping copies.
' PrintDocument1's BeginPrint cuts the grid into pages stored in the pages dictionary, which
' PrintPage then draws one page per event.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The year and month strings, the shared condition shart1 and the print page plan are fields, so
''' FrmLodeAsli, frm_lode_aval, lode and the print handlers can all reach them.
''' </summary>
Public Class G_Frm_M_gozaresh_Hogog_M1
    ''' <summary>
    ''' FrmLodeAsli fills these from the parameter form: both years take t1, and both months are 1
    ''' and 12 for the whole-year choice or the same single month otherwise.
    ''' </summary>
    Private mah_ta As String
    Private sal_ta As String
    Private mah_as As String
    Private sal_as As String
    ''' <summary>
    ''' Period start and end as year/month/day text, built by frm_lode_aval.
    ''' </summary>
    Private date_shoro As String
    Private date_payan As String
    ''' <summary>
    ''' Assigned only in frm_lode_aval, from its own argument; FrmLodeAsli passes this same field
    ''' back in, so it keeps whatever value it last received.
    ''' </summary>
    Private code_estakhdam As Integer
    Private column_karkard_moaser As String
    ''' <summary>
    ''' Public flag that frm_lode sets to True.
    ''' </summary>
    Public mohasebe_hogog As Boolean
    ''' <summary>
    ''' Filled by lode in the month layout with one row per grid row: a running number from 1,
    ''' personnel code, name and the value of column 2.
    ''' </summary>
    Public dtprint As DataTable
    ''' <summary>
    ''' RShart1 counts clauses in shart1 (frm_lode_aval increments it; FrmLodeAsli sets 1, then 2).
    ''' shart1 is the OR-joined SQL condition that lode wraps in parentheses inside its sum queries.
    ''' </summary>
    Dim RShart1 As Integer = 0
    Dim shart1 As String
    ''' <summary>
    ''' Page plan from BeginPrint, read by PrintPage; keys run band by band, each band holding
    ''' maxPagesWide column pages for one group of rows.
    ''' </summary>
    Dim pages As Dictionary(Of Integer, pageDetails)
    Dim maxPagesWide, maxPagesTall As Integer
    ''' <summary>
    ''' One printed page: how many grid columns and rows it shows, and the column and row index it
    ''' starts from.
    ''' </summary>
    Private Structure pageDetails
        Dim columns As Integer
        Dim rows As Integer
        Dim startCol As Integer
        Dim startRow As Integer
    End Structure

    Private Sub Form_M_Mohasebe_Hogog_M_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form; KeyDown is handled at form level.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then Me.Close()
        If e.KeyCode = System.Windows.Forms.Keys.F6 Then
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the columns for the current layout: personnel code and name, then month columns (c3
    ''' index 0) or one column per ticked item (c3 index 1), with a "sum" column where there is more
    ''' than one value column. The sal_, mah_ and code_ parameters shadow the fields of the same
    ''' names, so the month padding below changes the local copies only, while date_shoro,
    ''' date_payan and code_estakhdam do write fields.
    ''' </summary>
    Public Sub frm_lode_aval(ByVal sal_as As String, ByVal sal_ta As String, ByVal mah_as As String, ByVal mah_ta As String, ByVal code_estakhdam_in As Integer, Optional ByVal code_p As String = "")

        Dim j As Integer


        code_estakhdam = code_estakhdam_in
        ' Pads one-digit months: "3" becomes "03", "12" stays. Val reads the number, so "03" is
        ' not padded again.
        If Val(mah_as) < 10 Then mah_as = "0" & mah_as
        If Val(mah_ta) < 10 Then mah_ta = "0" & mah_ta


        ' Start is always day 01 of the start month, e.g. sal_as "Y" and month "3" give "Y/03/01".
        date_shoro = Trim(Trim(sal_as.ToString) & "/" & Trim(mah_as.ToString) & "/" & "01")


        ' The last day depends on the end month: months 1 to 6 end on 31, month 12 on 29, months 7
        ' to 11 on 30. For mah_ta "8" the padded text is "08", Val gives 8, and the result is
        ' sal_ta/08/30.
        Select Case Val(mah_ta)
            Case Is < 7
                date_payan = Trim(Trim(sal_ta.ToString) & "/" & Trim(mah_ta.ToString) & "/" & "31")
            Case Is = 12
                date_payan = Trim(Trim(sal_ta.ToString) & "/" & Trim(mah_ta.ToString) & "/" & "29")
            Case Else
                date_payan = Trim(Trim(sal_ta.ToString) & "/" & Trim(mah_ta.ToString) & "/" & "30")
        End Select


        ' Failures while clearing rows or columns are swallowed so the rebuild carries on.
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        Try
            DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try
        ' Columns 0 and 1 always hold code and name; every later loop over value columns starts at
        ' index 2 because of this.
        DataGridView1.Columns.Add("Column0", "کد پرسنل")
        DataGridView1.Columns.Add("Column1", "نام و نام خانوادگی")
        ' Freezing Column1 also freezes every column to its left, so code and name stay in view
        ' while value columns scroll.
        DataGridView1.Columns("Column1").Frozen = True
        DataGridView1.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(0).Width = 70
        DataGridView1.Columns(1).Width = 100
        DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.Columns("Column1").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("Column0").SortMode = DataGridViewColumnSortMode.NotSortable

        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        ' Month layout. When SelectedIndex+1 is 20, twelve columns named "1" to "12" follow in
        ' order, then "sum"; any other choice adds one column named by the month number, e.g.
        ' SelectedIndex 4 gives column "5" headed with month 5's name. lode's twelve-month branch
        ' writes month j into cell j+1, which depends on this order.
        If G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 0 Then
            If Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) = 20 Then

                For i As Integer = 1 To 12
                    DataGridView1.Columns.Add(i.ToString, DateFunction.set_name_mah(i))
                    ' "N0" shows whole numbers with digit grouping and no decimals.
                    DataGridView1.Columns(i.ToString).DefaultCellStyle.Format = "N0"
                    DataGridView1.Columns(i.ToString).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                DataGridView1.Columns.Add("sum", "جمع")

                DataGridView1.Columns("sum").DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("sum").SortMode = DataGridViewColumnSortMode.NotSortable

            Else
                DataGridView1.Columns.Add((G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1).ToString, DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1))
                DataGridView1.Columns((G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1).ToString).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns((G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1).ToString).SortMode = DataGridViewColumnSortMode.NotSortable
            End If

        End If

        ' Per-item layout: each ticked row of F1_Frm_AvamelHogog's grid (cell 0 checked, cell 2
        ' item name, cell 4 type letter) adds an OR clause matching that name and the first letter
        ' of noe_amalkar. When called from FrmLodeAsli, shart1 already holds that method's
        ' clauses, so these are appended after them; a clause repeated in an OR selects no extra
        ' rows.
        If G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 1 Then
            For i As Integer = 0 To F1_Frm_AvamelHogog.DataGridView1.Rows.Count - 1
                Try
                    ' A row that throws while being read, such as one whose name cell is empty, is
                    ' skipped by the Try and adds no clause.
                    If F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(0).Value = True Then
                        If shart1 = "" Then
                            ' sql_str doubles quotes in the name and letter, so a name like a'b is
                            ' written a''b inside the N'...' literal.
                            Me.shart1 = " (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )  "
                            RShart1 = 1
                        Else
                            Me.shart1 = shart1 & " or (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )  "
                            RShart1 = RShart1 + 1
                        End If
                    End If
                Catch ex As Exception

                End Try

            Next
        End If

        ' اگر به ازای هر آیتم خواست 
        If (G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 1) Then
            Dim has_sharh As Integer
            ' Only ticked rows add a column, so a column's position in DataGridView1 is 2 plus the
            ' number of earlier ticked rows, not j+2; j+2 serves only as a unique key.
            For j = 0 To F1_Frm_AvamelHogog.DataGridView1.Rows.Count - 1
                Try
                    If F1_Frm_AvamelHogog.DataGridView1.Rows(j).Cells(0).Value = True Then

                        ' The column is added under the row index plus 2, so names stay unique even
                        ' when two items share a header text, then named with its key letter in
                        ' front ("M5", "o6"), the letter print and print_fish classify it by.
                        DataGridView1.Columns.Add((j + 2).ToString,
                                                  F1_Frm_AvamelHogog.DataGridView1.Rows(j).Cells(2).Value.ToString.Trim)
                        DataGridView1.Columns((j + 2).ToString).DefaultCellStyle.Format = "N0"
                        DataGridView1.Columns((j + 2).ToString).SortMode = DataGridViewColumnSortMode.NotSortable
                        ' The Tag keeps the bare type letter because the Name changes below; lode
                        ' reads Tag for its substring(noe, 1, 1) match and the print routines read
                        ' the Name's first letter.
                        DataGridView1.Columns((j + 2).ToString).Tag =
                            F1_Frm_AvamelHogog.DataGridView1.Rows(j).Cells(4).Value.ToString.Trim
                        DataGridView1.Columns((j + 2).ToString).Name = DataGridView1.Columns((j + 2).ToString).Tag & (j + 2).ToString
                        ' Counts the item columns added; two or more bring a "sum" column, e.g.
                        ' ticking three items gives 2 + 3 + 1 = 6 columns, while one item gives 3
                        ' and no sum.
                        has_sharh += 1

                    End If
                Catch ex As Exception

                End Try
            Next


            If has_sharh > 1 Then

                ' Added after all item columns, so "sum" is always the last column in this layout.
                DataGridView1.Columns.Add("sum", "جمع")
                DataGridView1.Columns("sum").DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("sum").SortMode = DataGridViewColumnSortMode.NotSortable
            End If
        End If


        ' The sum column is hidden when the first row of F1_Frm_AvamelHogog's grid has group text
        ' "کارکرد", whether or not that row is ticked.
        If F1_Frm_AvamelHogog.DataGridView1.Rows(0).Cells(1).Value.ToString.Trim = "کارکرد" Then

            DataGridView1.Columns("sum").Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Its only effect is setting mohasebe_hogog to True; FrmLodeAsli calls it between laying out
    ''' columns and filling rows.
    ''' </summary>
    Public Function frm_lode(ByVal code_p As String, ByVal name_p As String, ByVal sal_in As String, ByVal mah_in As String, ByVal code_estakhdam_in As Integer, ByVal olaviat As Integer) As Boolean

        mohasebe_hogog = True
    End Function
    ''' <summary>
    ''' Entry point run on Load: resets dtprint and the grid rows, reads year and month from
    ''' G_Frm_M_gozaresh_Hogog1, builds shart1 from the ticked items with a group-specific limit on
    ''' noe_amalkar, then calls frm_lode_aval, frm_lode and lode in that order.
    ''' </summary>
    Public Sub FrmLodeAsli()
        ' dtprint is replaced with a new ListDataTable on every run; lode only adds rows to it.
        dtprint = New DataSetListAvamel.ListDataTable
        dtprint.Rows.Clear()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ' Every other row gets a WhiteSmoke background through the alternating-rows style.
        Dim DataGridViewCellStyle5 As New DataGridViewCellStyle
        DataGridViewCellStyle5.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5

        ' The report covers a single year: both ends take t1.
        sal_as = G_Frm_M_gozaresh_Hogog1.t1.Text
        sal_ta = G_Frm_M_gozaresh_Hogog1.t1.Text

        ' c1 index 12 stands for the whole year, months 1 to 12; any other index n means month n+1
        ' alone. The numbers become text through the String fields, e.g. index 2 gives "3".
        If G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex = 12 Then
            mah_as = 1
            mah_ta = 12
        Else
            mah_as = G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1
            mah_ta = G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1
        End If

        ' Each ticked item's clause also limits noe_amalkar by the group text in cell 1: "مزایا"
        ' keeps codes starting with M (or sum_moavage) minus a fixed list of named codes and the
        ' item "کارکرد موثر"; "کسورات" keeps o-codes plus four named codes; "تعهدات" keeps
        ' t-codes; any other group matches name and letter only.
        For i As Integer = 0 To F1_Frm_AvamelHogog.DataGridView1.Rows.Count - 1
            Try
                If F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(0).Value = True Then
                    ' shart1 starts as Nothing, which VB's string = treats as equal to "", so the
                    ' first ticked item takes this branch and each later one the " or " branch.
                    If shart1 = "" Then
                        If F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(1).Value.ToString.Trim = "مزایا" Then
                            Me.shart1 = " (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )  and name_amalkar<>N'کارکرد موثر' and (noe_amalkar like 'M%' or noe_amalkar='sum_moavage' ) and noe_amalkar<>'' and noe_amalkar<>'mablag_maliat' and noe_amalkar<>'maliat_mashmol' and noe_amalkar<>'maliat_mashmol_asli' and noe_amalkar<>'maliayat_azafekari' and noe_amalkar<>'mogarrymahaval_gabl' and noe_amalkar<>'mogarrymahaval' "
                        ElseIf F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(1).Value.ToString.Trim = "کسورات" Then
                            Me.shart1 = " (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  ) and (noe_amalkar like 'o%' or  noe_amalkar='mablag_maliat' or noe_amalkar='sum_moavage_k' or noe_amalkar='mogarrymahaval' or noe_amalkar='sum_mablag_maliat_gamli')  "

                        ElseIf F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(1).Value.ToString.Trim = "تعهدات" Then
                            Me.shart1 = " (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )  and noe_amalkar like 't%' "

                        Else
                            Me.shart1 = " (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )  "

                        End If
                        RShart1 = 1
                    Else

                        ' Later clauses get an extra pair of parentheses so their group limits
                        ' bind to their own name test; the first clause needs none because AND
                        ' binds tighter than OR in SQL, so " (a and b) and c or ((d and e) and f)
                        ' " splits at the or.
                        RShart1 = 2
                        If F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(1).Value.ToString.Trim = "مزایا" Then
                            Me.shart1 = shart1 & " or ((name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )    and name_amalkar<>N'کارکرد موثر' and (noe_amalkar like 'M%' or noe_amalkar='sum_moavage' ) and noe_amalkar<>'' and noe_amalkar<>'mablag_maliat' and noe_amalkar<>'maliat_mashmol' and noe_amalkar<>'maliat_mashmol_asli' and noe_amalkar<>'maliayat_azafekari' and noe_amalkar<>'mogarrymahaval_gabl' and noe_amalkar<>'mogarrymahaval' ) "

                        ElseIf F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(1).Value.ToString.Trim = "کسورات" Then
                            Me.shart1 = shart1 & " or ((name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )   and (noe_amalkar like 'o%' or  noe_amalkar='mablag_maliat' or noe_amalkar='sum_moavage_k' or noe_amalkar='mogarrymahaval' or noe_amalkar='sum_mablag_maliat_gamli') ) "

                        ElseIf F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(1).Value.ToString.Trim = "تعهدات" Then
                            Me.shart1 = shart1 & " or ((name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )   and noe_amalkar like 't%' ) "

                        Else
                            Me.shart1 = shart1 & " or (name_amalkar=N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(2).Value.ToString) & "' and  substring(noe_amalkar, 1, 1) =N'" & sql_str(F1_Frm_AvamelHogog.DataGridView1.Rows(i).Cells(4).Value.ToString) & "'  )  "
                        End If


                    End If

                End If
            Catch ex As Exception

            End Try
        Next
        ' Order matters: the columns must exist before lode fills them, and shart1 must be
        ' complete because lode embeds it in its sum queries.
        frm_lode_aval(Trim(sal_as), Trim(sal_ta), Trim(mah_as), Trim(mah_ta), code_estakhdam)
        frm_lode("", "", Trim(sal_as), Trim(mah_as), code_estakhdam, 0)

        lode()
    End Sub
    Private Sub Form_M_Mohasebe_Hogog_M_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The whole fill runs on Load, so the form opens with its data.
        FrmLodeAsli()

    End Sub
    ''' <summary>
    ''' Two-digit month text: "7" gives "07", "11" stays "11"; Val drops a leading zero first, so
    ''' "07" also gives "07".
    ''' </summary>
    Private Function set_mah(ByVal mah As String) As String
        set_mah = mah
        If Val(mah) < 10 Then set_mah = "0" & Val(mah)
    End Function

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a SQL N'...' literal, e.g. a'b becomes a''b.
    ''' </summary>
    Private Function sql_str(ByVal matn As String) As String
        Return Replace(matn, "'", "''")
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the grid: one row per employee found for the chosen year, month, employment code and
    ''' personnel code, then a value for each value column. A first pass sums p_Ev_Etelaate_Mahane;
    ''' then p_M_Mohasebe_HogogShowKoliFuShow is rebuilt for the current company keys and summed per
    ''' layout, overwriting the first values. The per-item layout ends with a total row, and rows
    ''' whose values add up to zero are hidden.
    ''' </summary>
    Public Sub lode()
        Dim Qcode_p, Qname_p As String
        Dim dt As New DataTable
        Dim dt_taht_name As New DataTable
        Dim i As Integer
        Dim sharh As String
        Dim noe_amalkar_shart As String
        Dim shart_noe As String
        Dim add_j, sarbarg_quer, quer_moaser As String
        Dim shart_mah As String = ""
        ' SelectedIndex 0 to 11 means month 1 to 12 and adds a mah_jari filter; index 12 and above
        ' leave the month open, so sums cover the whole year.
        If Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) < 13 Then
            shart_mah = "  and  mah_jari=" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) & "   "
        End If

        Dim j As Integer
        add_j = ""

        ' A personnel code typed in t2 narrows the employee list to that code.
        If G_Frm_M_gozaresh_Hogog1.t2.Text <> "" Then
            add_j = " and code_p='" & Replace(Trim(G_Frm_M_gozaresh_Hogog1.t2.Text), "'", "''") & "' "
        End If


        Try

            quer_moaser = ""
            sarbarg_quer = ""
            ' An employment code above zero in te1 narrows to that code; Val turns empty or
            ' non-numeric text into 0, which drops the filter.
            If Val(G_Frm_M_gozaresh_Hogog1.te1.Text) > 0 Then
                sarbarg_quer = "  and code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog1.te1.Text) & "'"
            End If

            ' Employees of the current company keys who either have a positive magdar in
            ' p_M_Mohasebe_Hogog or a row in the Eydi tables for the same year and filters;
            ' columns are code_p and name plus family.
            Dim shart_karmand As String = _
                "select  code_p, name_p + ' ' + family_p AS Expr1 from          p_etlate_persnel  as a  where ( code_p in (select code_p from  p_M_Mohasebe_Hogog where magdar>0 and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " " & shart_mah & "   " & sarbarg_quer & add_j & _
                ")  or  code_p in (SELECT        code_p FROM            p_M_Mohasebe_Eydi INNER JOIN   p_M_Mohasebe_EydiSarbarg ON p_M_Mohasebe_Eydi.Id = p_M_Mohasebe_EydiSarbarg.Id AND p_M_Mohasebe_Eydi.code_dy = p_M_Mohasebe_EydiSarbarg.code_dy AND        p_M_Mohasebe_Eydi.code_da = p_M_Mohasebe_EydiSarbarg.code_da where    p_M_Mohasebe_EydiSarbarg.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_EydiSarbarg.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_EydiSarbarg.code_b='" & set_data.code_b & "' and p_M_Mohasebe_EydiSarbarg.code_da='" & set_data.code_da & "' and p_M_Mohasebe_EydiSarbarg.code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " " & shart_mah & "   " & sarbarg_quer & add_j & _
                ")  ) and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "

            dt_taht_name = objDbfunctions.FunQry(shart_karmand, ClsFunction.DataType.DataTable)
            If dt_taht_name.Rows.Count < 0 Then Exit Sub

            ' Rows are added in query order, so grid row i is query row i until the sort further
            ' down; all the value loops rely on that pairing.
            For i = 0 To dt_taht_name.Rows.Count - 1
                DataGridView1.Rows.Add(Trim(dt_taht_name.Rows(i).Item(0).ToString), Trim(dt_taht_name.Rows(i).Item(1).ToString))

                If DataGridView1.Columns.Count > 2 Then

                    ' First pass: each column's value is the sum of magdar in p_Ev_Etelaate_Mahane
                    ' matched by header text and Tag letter. Month columns and the sum column have
                    ' no Tag, so Tag.ToString throws and the Try leaves those cells for the later
                    ' passes. An empty sum returns DBNull, which ToString turns into "" and Val
                    ' into 0.
                    For j = 2 To DataGridView1.Columns.Count - 1
                        Try

                            dt = objDbfunctions.FunQry("select sum(magdar) from  p_Ev_Etelaate_Mahane where name=N'" & sql_str(Trim(DataGridView1.Columns(j).HeaderText.ToString)) & "'   and  substring(noe, 1, 1) =N'" & sql_str(Trim(DataGridView1.Columns(j).Tag.ToString)) & "'   and  code_p='" & sql_str(Trim((dt_taht_name.Rows(i).Item(0).ToString))) & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  " & shart_mah & "   " & sarbarg_quer & " ", ClsFunction.DataType.DataTable)
                            If dt.Rows.Count > 0 Then
                                DataGridView1.Rows(i).Cells(j).Value = Val(dt.Rows(0).Item(0).ToString)

                            End If
                        Catch ex As Exception

                        End Try

                    Next
                End If

            Next
        Catch ex As Exception

        End Try

        j = Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1)

        ' Every later sum reads from p_M_Mohasebe_HogogShowKoliFuShow. That table is emptied and
        ' refilled on each lode, so this step must stay before the value loops. The delete takes
        ' the rows of the current company keys only, the rows every sum below reads.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' Choice 13 (SelectedIndex 12) passes 0 as the month argument to
        ' p_M_Mohasebe_HogogShowKoliFu and adds no month filter; every other choice passes
        ' SelectedIndex+1 and also appends shart_mah.
        If Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) = 13 Then
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "' ," & Val(G_Frm_M_gozaresh_Hogog1.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " ," & 0 & " ) where  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "' ," & Val(G_Frm_M_gozaresh_Hogog1.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) & " ) where  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  " & shart_mah & "  ", ClsFunction.DataType.DataTable)
        End If
        Qcode_p = ""
        Qname_p = ""
        Try
        Catch ex As Exception

        End Try
        Try
        Catch ex As Exception

        End Try

        If G_Frm_M_gozaresh_Hogog1.Visible = True Then
            If Val(G_Frm_M_gozaresh_Hogog1.te1.Text) > 0 Then
                Qname_p = " and code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog1.te1.Text) & "'"
            End If

        End If


        noe_amalkar_shart = ""

        If Trim(G_Frm_M_gozaresh_Hogog1.t3.Text) <> "" Then


            noe_amalkar_shart = " and code_p=N'" & Replace(Trim(G_Frm_M_gozaresh_Hogog1.t2.Text), "'", "''") & "'"

        End If

        If DataGridView1.Columns.Count = 3 Then
            If Trim(DataGridView1.Columns(2).HeaderText.ToString) = "عیدی و پاداش" Then

            Else

            End If
        Else

        End If

        If dt_taht_name.Rows.Count < 1 Then
        End If

        ' t4 holding "معوقه" turns sharh into a filter on one noe_amalkar code: c2 index 0 picks
        ' sum_moavage, index 1 picks sum_moavage_k; any other t4 text leaves no filter.
        sharh = Trim(G_Frm_M_gozaresh_Hogog1.t4.Text)

        If sharh = "معوقه" Then
            If G_Frm_M_gozaresh_Hogog1.c2.SelectedIndex = 0 Then
                sharh = " and noe_amalkar='sum_moavage'"
            End If
            If G_Frm_M_gozaresh_Hogog1.c2.SelectedIndex = 1 Then
                sharh = " and noe_amalkar='sum_moavage_k'"
            End If
        Else
            sharh = ""
        End If

        ' c2 picks an item group by the first letter of noe_amalkar: 1 gives m, 2 gives o (or
        ' mogarrymahaval), 3 gives t; 0 adds nothing.
        shart_noe = ""
        If G_Frm_M_gozaresh_Hogog1.c2.SelectedIndex = 1 Then
            shart_noe = " and SUBSTRING  (noe_amalkar,1,1)='m'  "
        End If
        If G_Frm_M_gozaresh_Hogog1.c2.SelectedIndex = 2 Then
            shart_noe = " and (SUBSTRING  (noe_amalkar,1,1)='o'  or   noe_amalkar='mogarrymahaval')  "
        End If

        If G_Frm_M_gozaresh_Hogog1.c2.SelectedIndex = 3 Then
            shart_noe = " and SUBSTRING  (noe_amalkar,1,1)='t'  "
        End If


        ' Running total for the per-item layout; the total row resets it per column before use.
        Dim jam_q As Double = 0
        If G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 0 Then

            ' Twelve-month branch (SelectedIndex 20): for each employee, months 1 to 12 are
            ' queried one by one and written into cells 2 to 13, then their total into "sum".
            If G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex = 20 Then
                For i = 0 To dt_taht_name.Rows.Count - 1
                    Dim tot As Double = 0
                    For j = 1 To 12
                        ' When shart1 contains the literal clause for the item "عیدی و پاداش", the
                        ' amount comes from KhalasPay in p_M_Mohasebe_Eydi instead of the summed
                        ' table; the match is on the exact text that FrmLodeAsli and frm_lode_aval
                        ' write.
                        If shart1.IndexOf("name_amalkar=N'عیدی و پاداش'") > -1 Then
                            dt = objDbfunctions.FunQry(" select KhalasPay from p_M_Mohasebe_Eydi where code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'   and Id in (select Id from p_M_Mohasebe_EydiSarbarg    where  sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " and  mah_jari=" & Val(j) & sharh & " )  ", ClsFunction.DataType.DataTable)
                        Else
                            ' shart1 is embedded in parentheses next to the group filter
                            ' shart_noe, month j, the optional sharh code and the company keys;
                            ' rows with magdar 0 are excluded, which does not change a sum.
                            dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow where code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'   " & shart_noe & " and (" & shart1 & " )     and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " and  mah_jari=" & Val(j) & sharh & " and magdar<>'0'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   ", ClsFunction.DataType.DataTable)
                        End If

                        ' If column 2 is headed "مالیات", the Maliayat value from
                        ' p_M_Mohasebe_Eydi for the same month is added to the cell, e.g. a sum of
                        ' 500 and Maliayat 40 show as 540.
                        Dim tot_maliat As Double = 0
                        If Trim(DataGridView1.Columns(2).HeaderText.ToString) = "مالیات" Then
                            Dim dt2 As New DataTable
                            dt2 = objDbfunctions.FunQry(" select Maliayat  from p_M_Mohasebe_Eydi where code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'   and Id in (select Id from p_M_Mohasebe_EydiSarbarg    where  sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " and  mah_jari=" & Val(j) & sharh & " )  ", ClsFunction.DataType.DataTable)
                            If dt2.Rows.Count > 0 Then
                                tot_maliat = Val(dt2.Rows(0).Item(0).ToString)

                            End If
                        End If

                        If dt.Rows.Count > 0 Then
                            DataGridView1.Rows(i).Cells(j + 1).Value = Val(dt.Rows(0).Item(0).ToString) + tot_maliat
                            tot = tot + Val(dt.Rows(0).Item(0).ToString) + tot_maliat
                        Else
                            DataGridView1.Rows(i).Cells(j + 1).Value = 0 + tot_maliat
                        End If
                    Next
                    ' tot is the row's twelve-month total, written to the sum column by name.
                    DataGridView1.Rows(i).Cells("sum").Value = tot
                Next
            Else
                ' Single-column branch: one value per employee into cell 2, with shart_mah
                ' choosing one month or the whole year.
                For i = 0 To dt_taht_name.Rows.Count - 1
                    If shart1.IndexOf("name_amalkar=N'عیدی و پاداش'") > -1 Then
                        dt = objDbfunctions.FunQry(" select KhalasPay from p_M_Mohasebe_Eydi where   code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'  and Id in (select Id from p_M_Mohasebe_EydiSarbarg    where   sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  " & shart_mah & sharh & ")  ", ClsFunction.DataType.DataTable)


                    Else
                        dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow where   code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'  " & shart_noe & " and (" & shart1 & " )   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  " & shart_mah & sharh & " and magdar<>'0'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   ", ClsFunction.DataType.DataTable)


                    End If
                    Dim tot_maliat As Double = 0
                    If Trim(DataGridView1.Columns(2).HeaderText.ToString) = "مالیات" Then
                        Dim dt2 As New DataTable
                        dt2 = objDbfunctions.FunQry(" select Maliayat  from p_M_Mohasebe_Eydi where   code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'  and Id in (select Id from p_M_Mohasebe_EydiSarbarg    where   sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  " & shart_mah & sharh & ")  ", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            tot_maliat = Val(dt2.Rows(0).Item(0).ToString)

                        End If
                    End If
                    ' A query with no rows leaves just tot_maliat in the cell.
                    If dt.Rows.Count > 0 Then
                        DataGridView1.Rows(i).Cells(2).Value = Val(dt.Rows(0).Item(0).ToString) + tot_maliat
                    Else

                        DataGridView1.Rows(i).Cells(2).Value = 0 + tot_maliat
                    End If
                Next
            End If
            ' Sorts by personnel code only after filling, because the loops above pair grid row i
            ' with query row i.
            DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

            Try

                ' CurrentRow is Nothing on an empty grid; the Try swallows that case.
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            ' Copies each grid row into dtprint numbered from 1; a row whose cell 2 cannot be read
            ' gets 0 in its place.
            If DataGridView1.Rows.Count > 0 Then

                For i = 0 To DataGridView1.Rows.Count - 1
                    Try
                        dtprint.Rows.Add(i + 1, DataGridView1.Rows(i).Cells(0).Value.ToString.Trim, DataGridView1.Rows(i).Cells(1).Value.ToString.Trim, Val(DataGridView1.Rows(i).Cells(2).Value.ToString.Trim))
                    Catch ex As Exception
                        dtprint.Rows.Add(i + 1, DataGridView1.Rows(i).Cells(0).Value.ToString.Trim, DataGridView1.Rows(i).Cells(1).Value.ToString.Trim, 0)
                    End Try


                Next
            End If
        End If
        ' Per-item layout: each column of each employee is summed from the rebuilt table by header
        ' text and Tag letter. Only nonzero sums are written, so a zero or missing sum leaves the
        ' first-pass value from p_Ev_Etelaate_Mahane in the cell.
        If (G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 1) Then
            For i = 0 To dt_taht_name.Rows.Count - 1
                Dim jam_yek_nafar As Integer = 0
                Dim tot_radif As Double = 0

                For j = 2 To DataGridView1.Columns.Count - 1
                    Try
                        ' The "عیدی و پاداش" item reads sum(KhalasPay) from the Eydi tables. The
                        ' sum column has no Tag, so building its query throws and it stays out of
                        ' tot_radif.
                        If Trim(DataGridView1.Columns(j).HeaderText.ToString) = "عیدی و پاداش" Then
                            dt = objDbfunctions.FunQry(" select sum(KhalasPay) from p_M_Mohasebe_Eydi where code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "' and Id In (select Id from p_M_Mohasebe_EydiSarbarg     where  sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & sharh & "  " & shart_mah & " )    ", ClsFunction.DataType.DataTable)
                        Else
                            ' Matching by both header text and Tag letter keeps two items with the
                            ' same name but different letters apart.
                            dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow where code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "'   " & shart_mah & " and  name_amalkar=N'" & sql_str(Trim(DataGridView1.Columns(j).HeaderText.ToString)) & "'   and  substring(noe_amalkar, 1, 1) =N'" & sql_str(Trim(DataGridView1.Columns(j).Tag.ToString)) & "'    and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & sharh & " and magdar<>'0'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   " & shart_noe, ClsFunction.DataType.DataTable)
                        End If
                        Dim tot_maliat As Double = 0
                        If Trim(DataGridView1.Columns(2).HeaderText.ToString) = "مالیات" Then
                            Dim dt2 As New DataTable
                            dt2 = objDbfunctions.FunQry(" select Maliayat from p_M_Mohasebe_Eydi where code_p=N'" & sql_str(Trim(dt_taht_name.Rows(i).Item(0).ToString)) & "' and Id In (select Id from p_M_Mohasebe_EydiSarbarg     where  sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & sharh & "  " & shart_mah & " )  ", ClsFunction.DataType.DataTable)
                            If dt2.Rows.Count > 0 Then
                                tot_maliat = Val(dt2.Rows(0).Item(0).ToString)

                            End If
                        End If
                        If dt.Rows.Count > 0 Then
                            If Val(dt.Rows(0).Item(0).ToString) <> 0 Then
                                ' The shown value, the row total and jam_q all get the same
                                ' amount, including tot_maliat.
                                DataGridView1.Rows(i).Cells(j).Value = Val(dt.Rows(0).Item(0).ToString) + tot_maliat
                                tot_radif = tot_radif + Val(dt.Rows(0).Item(0).ToString) + tot_maliat
                                jam_q = jam_q + Val(dt.Rows(0).Item(0).ToString) + tot_maliat
                            End If
                        End If
                        jam_yek_nafar = jam_yek_nafar + 1

                    Catch ex As Exception

                    End Try

                Next
                Try
                    ' More than three columns occurs in this layout only when frm_lode_aval added
                    ' "sum" (two or more items), so the row total goes there, e.g. items of 100
                    ' and 250 give 350.
                    If DataGridView1.Columns.Count > 3 Then
                        DataGridView1.Rows(i).Cells("sum").Value = tot_radif
                    End If
                Catch ex As Exception

                End Try

            Next

            Try

                ' The total row is added last; its cell 0 holds "جمع" and cell 1 stays empty.
                DataGridView1.Rows.Add("جمع")

                For j = 2 To DataGridView1.Columns.Count - 1

                    jam_q = 0
                    ' Rows.Count − 2 stops before the total row itself, e.g. three employees with
                    ' 10, 20 and 0 in a column give 30.
                    For i = 0 To DataGridView1.Rows.Count - 2

                        jam_q = jam_q + Val(DataGridView1.Rows(i).Cells(j).Value.ToString)

                    Next
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(j).Value = jam_q
                Next

            Catch ex As Exception

            End Try

        End If

        Try
            ' Hides each employee row whose value cells add up to 0; the last row, which is the
            ' total row in the per-item layout, is not checked.
            For i = 0 To DataGridView1.Rows.Count - 2
                Dim jam_rif As Double = 0
                For j = 2 To DataGridView1.Columns.Count - 1
                    jam_rif = jam_rif + Val(DataGridView1.Rows(i).Cells(j).Value.ToString)
                Next
                ' Val of each cell's text is summed, e.g. cells 0 and 0 hide the row while 0 and
                ' 15 keep it.
                If jam_rif = 0 Then
                    DataGridView1.Rows(i).Visible = False
                End If
            Next


        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        SplashScreen1.noe = 1
        SplashScreen1.ShowDialog()
        ' A form shown with ShowDialog is not disposed by closing it, so Dispose releases it here.
        SplashScreen1.Dispose()

    End Sub

    ''' <summary>
    ''' Builds rep_mohasebe_hogog_avamel from the grid: each employee row becomes a row of
    ''' DataSet1's "hogog" table with its work text and values spread over three mazaya, three
    ''' kosorat and two taahodat slots, while the last grid row supplies the jam_ parameters. Slot
    ''' headers are collected from grid row 1 only, so each appears once. Signatories come from
    ''' amzakonadegan and the report opens in Form_gozaresh.
    ''' </summary>
    Private Sub print()
        Dim g_rep_name As String
        Dim DsTest As New DataSet1
        Dim samat1stoon1, samat1stoon2, samat1stoon3 As String
        Dim name_1stoon1, name_1stoon2, name_1stoon3 As String
        Dim mazaya1, mazaya2, mazaya3 As String : mazaya1 = "" : mazaya2 = "" : mazaya3 = ""
        Dim kosorat1, kosorat2, kosorat3 As String : kosorat1 = "" : kosorat2 = "" : kosorat3 = ""
        Dim taahodat1, taahodat2 As String : taahodat1 = "" : taahodat2 = ""
        Dim jam_mazaya1, jam_mazaya2, jam_mazaya3 As String
        Dim jam_kosorat1, jam_kosorat2, jam_kosorat3 As String
        Dim jam_taahodat1, jam_taahodat2 As String
        Dim jam_q As String
        ' m1, m2 and m3 deal columns round-robin into slots (1, 2, 3, back to 1; m3 only 1, 2).
        ' They are reset for every row, so each row maps columns to slots the same way as the row
        ' whose headers were collected.
        Dim m1, m2, m3 As Integer : m1 = 1 : m2 = 1 : m3 = 1

        Dim karkard_monaser_sharh As String = ""
        Dim dt_kol_karkard_pardkht_taht_name As New DataTable
        Dim dt_kol_karkard_pardkht As DataTable
        dt_kol_karkard_pardkht_taht_name.Columns.Add("name")
        dt_kol_karkard_pardkht_taht_name.Columns.Add("noe")

        If DataGridView1.Rows.Count > 0 Then
            'دریافت اطلاعات کارکرد یک پرسنل
            dt_kol_karkard_pardkht = New DataTable
            ' The stored procedure takes year and month text; its result columns 9 and 13 are read
            ' below by position.
            Dim SDA As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            SDA.SelectCommand.CommandType = CommandType.StoredProcedure
            SDA.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog1.t1.Text))
            SDA.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1))
            SDA.Fill(dt_kol_karkard_pardkht)
            'کارکرد ناموثر

            Dim dt_karkard_monaser As New DataTable : dt_karkard_monaser = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where code_p=N'" & Replace(Trim(G_Frm_M_gozaresh_Hogog1.t2.Text), "'", "''") & "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & "  and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex) + 1 & "      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            ' If that lookup returns no row, Rows(0) throws, the Try ends and the view keeps all
            ' rows unfiltered.
            Try
                With dt_kol_karkard_pardkht.DefaultView
                    ' RowFilter uses DataView expression syntax and filters the in-memory result
                    ' by employment code, olaviat other than 10 and the company keys.
                    .RowFilter = " code_estekhdam='" & Val(dt_karkard_monaser.Rows(0).Item(0).ToString) & "' and olaviat<>'10'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  "
                End With

            Catch ex As Exception

            End Try
            ' Each remaining row adds its column 9 as a line of the karkard text and a (column 9,
            ' column 13) pair used for each employee's work lines.
            If dt_kol_karkard_pardkht.DefaultView.Count > 0 Then
                For i = 0 To dt_kol_karkard_pardkht.DefaultView.Count - 1
                    If karkard_monaser_sharh = "" Then
                        karkard_monaser_sharh = Trim(dt_kol_karkard_pardkht.DefaultView(i).Item(9).ToString)
                    Else
                        karkard_monaser_sharh = karkard_monaser_sharh & vbNewLine & Trim(dt_kol_karkard_pardkht.DefaultView(i).Item(9).ToString)
                    End If
                    dt_kol_karkard_pardkht_taht_name.Rows.Add(Trim(dt_kol_karkard_pardkht.DefaultView(i).Item(9).ToString), Trim(dt_kol_karkard_pardkht.DefaultView(i).Item(13).ToString))
                Next
            End If

        End If
        ' "کارکرد موثر" is always the last line, and the only one when nothing was found.
        If karkard_monaser_sharh = "" Then karkard_monaser_sharh = "کارکرد موثر" Else karkard_monaser_sharh = karkard_monaser_sharh & vbNewLine & "کارکرد موثر"
        Dim rep As New rep_mohasebe_hogog_avamel
        rep_set.seting(rep)
        jam_mazaya1 = ""
        jam_mazaya2 = ""
        jam_mazaya3 = ""
        jam_kosorat1 = ""
        jam_kosorat2 = ""
        jam_kosorat3 = ""
        jam_taahodat1 = ""
        jam_taahodat2 = ""
        jam_q = ""
        ' At least two rows are needed because the last one is read as the total row and not
        ' printed as an employee.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                Dim code_p As String = ""
                Dim name_p As String = ""
                Dim total_etlate As String = ""
                Dim jam1 As String = ""
                Dim jam11 As String = ""
                Dim jam_varedat3 As String = ""
                Dim jam_k1 As String = ""
                Dim jam_k2 As String = ""
                Dim jam_k3 As String = ""
                Dim jam_t1 As String = ""
                Dim jam_t2 As String = ""
                Dim varedat_kar As String = ""
                ' Code and name come from the grid row, while the work lines below are read for
                ' the employee typed in t2.
                code_p = Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)
                name_p = Trim(DataGridView1.Rows(i).Cells(1).Value.ToString)
                m1 = 1
                m2 = 1
                m3 = 1
                ' One work line per listed item: p_Ev_Etelaate_Mahane rows whose name contains the
                ' item name and whose noe contains k.
                If dt_kol_karkard_pardkht_taht_name.Rows.Count > 0 Then
                    Dim dtkaje As New DataTable
                    For j = 0 To dt_kol_karkard_pardkht_taht_name.Rows.Count - 1
                        Dim day As Integer = 0
                        Dim time_hour As Integer = 0
                        Dim time_minute As Integer = 0
                        Dim etlate_shart As String = ""
                        ' The two bounds meet in one month: (year > Y or year = Y and month ≥ M)
                        ' together with (year < Y or year = Y and month ≤ M) holds only for year
                        ' Y, month M.
                        dtkaje = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_p=N'" & Replace(Trim(G_Frm_M_gozaresh_Hogog1.t2.Text), "'", "''") & "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " and mah_jari>=" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) & ")) and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1) & "))) and    name like N'%" & sql_str(Trim(dt_kol_karkard_pardkht_taht_name.Rows(j).Item(0).ToString)) & "%' and noe like N'%k%'", ClsFunction.DataType.DataTable)
                        If dtkaje.Rows.Count > 0 Then


                            ' Names containing "روز" or "مورد" give the day count, "ساعت" the
                            ' hours and "دقیقه" the minutes; a later matching row overwrites an
                            ' earlier one.
                            For k = 0 To dtkaje.Rows.Count - 1
                                If InStr(dtkaje.Rows(k).Item(0).ToString, "روز") <> 0 Then
                                    day = Val(dtkaje.Rows(k).Item(1).ToString)
                                End If
                                If InStr(dtkaje.Rows(k).Item(0).ToString, "مورد") <> 0 Then
                                    day = Val(dtkaje.Rows(k).Item(1).ToString)
                                End If

                                If InStr(dtkaje.Rows(k).Item(0).ToString, "ساعت") <> 0 Then
                                    time_hour = Val(dtkaje.Rows(k).Item(1).ToString)
                                End If

                                If InStr(dtkaje.Rows(k).Item(0).ToString, "دقیقه") <> 0 Then
                                    time_minute = Val(dtkaje.Rows(k).Item(1).ToString)
                                End If
                            Next

                        End If
                        ' Text forms: 2 days with 3 hours 15 minutes give "2 _ 3 : 15", no days
                        ' with the same time give "3 : 15", 2 days with no time give "2", and all
                        ' zero leaves the line empty.
                        If day > 0 And (time_hour > 0 Or time_minute > 0) Then
                            etlate_shart = day.ToString & " _ " & time_hour.ToString & " : " & time_minute.ToString

                        End If
                        If day = 0 And (time_hour > 0 Or time_minute > 0) Then
                            etlate_shart = time_hour.ToString & " : " & time_minute.ToString
                        End If
                        If day > 0 And (time_hour = 0 And time_minute = 0) Then
                            etlate_shart = day.ToString
                        End If


                        ' Lines are joined with line breaks, so the report cell lists one work
                        ' item per line in the order of the work list.
                        If total_etlate = "" Then
                            total_etlate = etlate_shart
                        Else
                            total_etlate = total_etlate & vbNewLine & etlate_shart
                        End If
                    Next
                Else
                    Dim tmp As String = ""
                    If total_etlate = "" Then
                        total_etlate = tmp
                    Else
                        total_etlate = total_etlate & vbNewLine & tmp
                    End If

                End If



                For j = 2 To DataGridView1.Columns.Count - 1
                    Dim Dgv1cell As String = ""
                    Try
                        ' Commas are stripped before CDec, then digit grouping is applied, e.g.
                        ' 1234567 becomes 1,234,567. Zero formats to an empty string under this #
                        ' pattern, and text that does not convert leaves Dgv1cell empty.
                        Dgv1cell = Format(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(j).Value.ToString), ",", "")), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception

                    End Try

                    ' Val stops at the first comma, so "1,234,567" reads as 1 and is kept; only
                    ' empty or zero text turns into "0".
                    If Val(Dgv1cell) = 0 Then
                        Dgv1cell = "0"
                    End If
                    ' Hidden columns, such as a hidden sum, go into no slot.
                    If DataGridView1.Columns(j).Visible = True Then

                        ' VB runs only the first matching Case, so names starting with "s" always
                        ' enter the first one; its inner test keeps only sum_moavage there, and
                        ' other s-names such as sum_moavage_k fall through to the kosorat test
                        ' after the Select.
                        Select Case Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)
                            Case "M", "s"
                                If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage" Then

                                    ' The "کارکرد موثر" column's value is added to the row's work
                                    ' text instead of a slot.
                                    If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then
                                        ' Dealing example: with M-columns A, B, C, D in that
                                        ' order, A goes to slot 1, B to 2, C to 3 and D back to 1,
                                        ' so slot 1 shows A and D on separate lines.
                                        If m1 = 1 Then
                                            If i = 1 Then
                                                If mazaya1 = "" Then
                                                    mazaya1 = Trim(DataGridView1.Columns(j).HeaderText)
                                                Else
                                                    mazaya1 = mazaya1 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                                End If

                                            End If
                                            If jam1 = "" Then
                                                jam1 = Dgv1cell
                                            Else
                                                jam1 = jam1 & vbNewLine & Dgv1cell
                                            End If
                                            m1 = 2
                                            ' Jumping to continueForEnd skips the kosorat test
                                            ' once the column has a slot.
                                            GoTo continueForEnd
                                        ElseIf m1 = 2 Then

                                            If i = 1 Then
                                                If mazaya2 = "" Then
                                                    mazaya2 = Trim(DataGridView1.Columns(j).HeaderText)
                                                Else
                                                    mazaya2 = mazaya2 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                                End If

                                            End If

                                            If jam11 = "" Then
                                                jam11 = Dgv1cell
                                            Else
                                                jam11 = jam11 & vbNewLine & Dgv1cell
                                            End If
                                            m1 = 3
                                            GoTo continueForEnd
                                        ElseIf m1 = 3 Then
                                            If i = 1 Then
                                                If mazaya3 = "" Then
                                                    mazaya3 = Trim(DataGridView1.Columns(j).HeaderText)
                                                Else
                                                    mazaya3 = mazaya3 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                                End If

                                            End If
                                            If jam_varedat3 = "" Then
                                                jam_varedat3 = Dgv1cell
                                            Else
                                                jam_varedat3 = jam_varedat3 & vbNewLine & Dgv1cell
                                            End If
                                            m1 = 1
                                            GoTo continueForEnd

                                        End If
                                    Else
                                        If total_etlate = "" Then
                                            total_etlate = Dgv1cell
                                        Else
                                            total_etlate = total_etlate & vbNewLine & Dgv1cell
                                        End If
                                    End If

                                Else


                                End If
                            ' o and v columns, and m-names such as mablag_maliat or
                            ' mogarrymahaval, do nothing inside the Select and are placed by the
                            ' kosorat test below.
                            Case "o", "v"

                            Case "m", "s"

                            ' t columns alternate between the two taahodat slots.
                            Case "t"
                                If m3 = 1 Then
                                    If i = 1 Then
                                        If taahodat1 = "" Then
                                            taahodat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                        Else
                                            taahodat1 = taahodat1 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If
                                    End If
                                    If jam_t1 = "" Then
                                        jam_t1 = Dgv1cell
                                    Else
                                        jam_t1 = jam_t1 & vbNewLine & Dgv1cell
                                    End If
                                    m3 = 2
                                    GoTo continueForEnd
                                ElseIf m3 = 2 Then
                                    If i = 1 Then
                                        If taahodat2 = "" Then
                                            taahodat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                        Else
                                            taahodat2 = taahodat2 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If
                                    End If
                                    If jam_t2 = "" Then
                                        jam_t2 = Dgv1cell
                                    Else
                                        jam_t2 = jam_t2 & vbNewLine & Dgv1cell
                                    End If
                                    m3 = 1
                                    GoTo continueForEnd

                                End If
                        End Select

                        ' kosorat: the o and v prefixes plus four named codes, dealt over three
                        ' slots with m2 the same way as the mazaya.
                        If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k" Then
                            If m2 = 1 Then
                                If i = 1 Then
                                    If kosorat1 = "" Then
                                        kosorat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        kosorat1 = kosorat1 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If
                                If jam_k1 = "" Then
                                    jam_k1 = Dgv1cell
                                Else
                                    jam_k1 = jam_k1 & vbNewLine & Dgv1cell
                                End If
                                m2 = 2
                                GoTo continueForEnd
                            ElseIf m2 = 2 Then
                                If i = 1 Then
                                    If kosorat2 = "" Then
                                        kosorat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        kosorat2 = kosorat2 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If
                                If jam_k2 = "" Then
                                    jam_k2 = Dgv1cell
                                Else
                                    jam_k2 = jam_k2 & vbNewLine & Dgv1cell
                                End If
                                m2 = 3
                                GoTo continueForEnd
                            ElseIf m2 = 3 Then
                                If i = 1 Then
                                    If kosorat3 = "" Then
                                        kosorat3 = Trim(DataGridView1.Columns(j).HeaderText)
                                    Else
                                        kosorat3 = kosorat3 & vbNewLine & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If
                                If jam_k3 = "" Then
                                    jam_k3 = Dgv1cell
                                Else
                                    jam_k3 = jam_k3 & vbNewLine & Dgv1cell
                                End If
                                m2 = 1
                                GoTo continueForEnd
                            End If
                        End If

                    End If

continueForEnd:
                    ' Total columns are stacked into varedat_kar with a blank line between them;
                    ' every column reaches this check, hidden or not and placed or not.
                    If Trim(DataGridView1.Columns(j).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(j).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(j).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                        If varedat_kar = "" Then
                            varedat_kar = Dgv1cell
                        Else
                            varedat_kar = varedat_kar & vbNewLine & vbNewLine & Dgv1cell
                        End If
                    End If

                Next
                ' Every row but the last goes to the "hogog" table with its index; the last row's
                ' slot strings become the jam_ report parameters.
                If Not i = DataGridView1.Rows.Count - 1 Then
                    DsTest.Tables("hogog").Rows.Add(code_p, name_p, total_etlate, jam1, jam11, jam_varedat3, jam_k1, jam_k2, jam_k3, jam_t1, jam_t2, varedat_kar, i)
                Else
                    jam_mazaya1 = jam1
                    jam_mazaya2 = jam11
                    jam_mazaya3 = jam_varedat3
                    jam_kosorat1 = jam_k1
                    jam_kosorat2 = jam_k2
                    jam_kosorat3 = jam_k3
                    jam_taahodat1 = jam_t1
                    jam_taahodat2 = jam_t2
                    jam_q = varedat_kar
                End If

            Next
        End If
        rep.SetDataSource(DsTest)

        samat1stoon1 = ""
        samat1stoon2 = ""
        samat1stoon3 = ""
        name_1stoon1 = ""
        name_1stoon2 = ""
        name_1stoon3 = ""

        Dim dt_samat As New DataTable


        ' The signatory queries compare against set_data.date_roze, the value g_rep_name holds
        ' after the second assignment.
        g_rep_name = Trim(G_Frm_M_gozaresh_Hogog1.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1)).ToString & "/" & "01"
        g_rep_name = set_data.date_roze
        ' Signatories one, two and three are looked up separately by their amzakonade value; each
        ' takes the first row whose date_as to date_ta range contains the date and stays empty if
        ' none does.
        dt_samat = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & g_rep_name & "' and date_ta>='" & g_rep_name & "' and amzakonade=N'اول'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt_samat.Rows.Count > 0 Then
            samat1stoon1 = Trim(dt_samat.Rows(0).Item(0).ToString)
            name_1stoon1 = Trim(dt_samat.Rows(0).Item(1).ToString)
        End If
        dt_samat = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & g_rep_name & "' and date_ta>='" & g_rep_name & "' and amzakonade=N'دوم'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt_samat.Rows.Count > 0 Then
            samat1stoon2 = Trim(dt_samat.Rows(0).Item(0).ToString)
            name_1stoon2 = Trim(dt_samat.Rows(0).Item(1).ToString)
        End If
        dt_samat = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & g_rep_name & "' and date_ta>='" & g_rep_name & "' and amzakonade=N'سوم'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt_samat.Rows.Count > 0 Then
            samat1stoon3 = Trim(dt_samat.Rows(0).Item(0).ToString)
            name_1stoon3 = Trim(dt_samat.Rows(0).Item(1).ToString)
        End If

        rep.SetParameterValue("samat1", samat1stoon1)
        rep.SetParameterValue("name1", name_1stoon1)
        rep.SetParameterValue("samat2", samat1stoon2)
        rep.SetParameterValue("name2", name_1stoon2)
        rep.SetParameterValue("samat3", samat1stoon3)
        rep.SetParameterValue("name3", name_1stoon3)
        ' Header values come from G_Frm_M_gozaresh_Hogog1: code_sh from t2, name_sh from t3, the
        ' year from t1 and the month as c1's index plus 1.
        rep.SetParameterValue("code_sh", Trim(G_Frm_M_gozaresh_Hogog1.t2.Text))
        rep.SetParameterValue("name_sh", Trim(G_Frm_M_gozaresh_Hogog1.t3.Text))
        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog1.t1.Text))
        rep.SetParameterValue("mah", Trim(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1))
        rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        rep.SetParameterValue("karkard", karkard_monaser_sharh)
        rep.SetParameterValue("mazaya1", mazaya1)
        rep.SetParameterValue("mazaya2", mazaya2)
        rep.SetParameterValue("mazaya3", mazaya3)
        rep.SetParameterValue("kosorat1", kosorat1)
        rep.SetParameterValue("kosorat2", kosorat2)
        rep.SetParameterValue("kosorat3", kosorat3)
        rep.SetParameterValue("taahodat1", taahodat1)
        rep.SetParameterValue("taahodat2", taahodat2)
        rep.SetParameterValue("jam_mazaya1", jam_mazaya1)
        rep.SetParameterValue("jam_mazaya2", jam_mazaya2)
        rep.SetParameterValue("jam_mazaya3", jam_mazaya3)
        rep.SetParameterValue("jam_kosorat1", jam_kosorat1)
        rep.SetParameterValue("jam_kosorat2", jam_kosorat2)
        rep.SetParameterValue("jam_kosorat3", jam_kosorat3)
        rep.SetParameterValue("jam_taahodat1", jam_taahodat1)
        rep.SetParameterValue("jam_taahodat2", jam_taahodat2)
        rep.SetParameterValue("jam_kol", jam_q)

        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        ' Shown modally, so this method returns once the viewer is closed.
        Form_gozaresh.ShowDialog()

    End Sub
    ''' <summary>
    ''' The month layout is printed by G_Frm_M_gozaresh_Hogog1.PrintMah. The per-item layout fills
    ''' DataSetFishPay's "listAvamel" table for the ListAvamel report, with up to four value columns
    ''' whose headers go to p1 to p4.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 0 Then
            G_Frm_M_gozaresh_Hogog1.PrintMah()
            Return
        End If
        Try

            Dim rep1 As New ListAvamel
            rep_set.seting(rep1)
            Dim p1 = ""
            Dim p2 = ""
            Dim p3 = ""
            Dim p4 = ""
            Dim dtlistavamel = New DataSetFishPay
            ' Needs more than one row and at least one value column.
            If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
                For i = 0 To DataGridView1.Rows.Count - 1
                    Try
                        ' Hidden zero rows are skipped. A row whose code or name cell is empty
                        ' throws on ToString and is skipped by the Try, which is the case for
                        ' lode's total row.
                        If DataGridView1.Rows(i).Visible = True Then
                            ' The column count gives the number of items: 3 is one item with no
                            ' sum, 5 is two plus sum, 6 three plus sum, 7 four plus sum; the sum
                            ' column is not copied. Five or more items make eight or more columns,
                            ' and no branch adds a row for them.
                            If DataGridView1.Columns.Count = 3 Then
                                p1 = DataGridView1.Columns(2).HeaderText.Trim
                                dtlistavamel.Tables("listAvamel").Rows.Add(DataGridView1.Rows(i).Cells(0).Value.ToString(),
                                                                           DataGridView1.Rows(i).Cells(1).Value.ToString(),
                                                                           Val(DataGridView1.Rows(i).Cells(2).Value.ToString()),
                                                                           0, 0, 0)
                            End If
                            If DataGridView1.Columns.Count = 5 Then
                                p1 = DataGridView1.Columns(2).HeaderText.Trim
                                p2 = DataGridView1.Columns(3).HeaderText.Trim
                                dtlistavamel.Tables("listAvamel").Rows.Add(DataGridView1.Rows(i).Cells(0).Value.ToString(),
                                                                           DataGridView1.Rows(i).Cells(1).Value.ToString(),
                                                                           Val(DataGridView1.Rows(i).Cells(2).Value.ToString()),
                                                                           Val(DataGridView1.Rows(i).Cells(3).Value.ToString()), 0, 0)
                            End If
                            If DataGridView1.Columns.Count = 6 Then
                                p1 = DataGridView1.Columns(2).HeaderText.Trim
                                p2 = DataGridView1.Columns(3).HeaderText.Trim
                                p3 = DataGridView1.Columns(4).HeaderText.Trim
                                dtlistavamel.Tables("listAvamel").Rows.Add(DataGridView1.Rows(i).Cells(0).Value.ToString(),
                                                                           DataGridView1.Rows(i).Cells(1).Value.ToString(),
                                                                           Val(DataGridView1.Rows(i).Cells(2).Value.ToString()),
                                                                           Val(DataGridView1.Rows(i).Cells(3).Value.ToString()),
                                                                           Val(DataGridView1.Rows(i).Cells(4).Value.ToString()),
                                                                           0)
                            End If
                            If DataGridView1.Columns.Count = 7 Then
                                p1 = DataGridView1.Columns(2).HeaderText.Trim
                                p2 = DataGridView1.Columns(3).HeaderText.Trim
                                p3 = DataGridView1.Columns(4).HeaderText.Trim
                                p4 = DataGridView1.Columns(5).HeaderText.Trim
                                dtlistavamel.Tables("listAvamel").Rows.Add(DataGridView1.Rows(i).Cells(0).Value.ToString(),
                                                                           DataGridView1.Rows(i).Cells(1).Value.ToString(),
                                                                           Val(DataGridView1.Rows(i).Cells(2).Value.ToString()),
                                                                           Val(DataGridView1.Rows(i).Cells(3).Value.ToString()),
                                                                           Val(DataGridView1.Rows(i).Cells(4).Value.ToString()),
                                                                           Val(DataGridView1.Rows(i).Cells(5).Value.ToString()))
                            End If


                        End If
                    Catch ex As Exception

                    End Try

                Next

            End If


            ' Headers not filled above stay empty strings.
            rep1.SetDataSource(dtlistavamel)
            rep1.SetParameterValue("p1", p1)
            rep1.SetParameterValue("p2", p2)
            rep1.SetParameterValue("p3", p3)
            rep1.SetParameterValue("p4", p4)
            rep1.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            ' tarikh takes set_data.date_roze as stored, while print and print_fish convert
            ' dRemoteDate.
            rep1.SetParameterValue("tarikh", set_data.date_roze)


            Form_gozaresh.CrystalReportViewer1.ReportSource = rep1
            Form_gozaresh.ShowDialog()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds one pay slip for grid row row_count: work lines, etlate_mahane and kosorat_mahane are
    ''' gathered as three lists, laid side by side in DataSet1's "fish_hogog" table and sent to
    ''' rep_fish_hogog with the paid total, account number and a payment sentence. noe "taki"
    ''' previews the slip; any other value prints it with no preview.
    ''' </summary>
    Private Sub print_fish(ByVal row_count As Integer, ByVal noe As String)
        Dim tot_karkard As Decimal = 0
        Dim DsTest As New DataSet1
        ' One row per work item: name, noe and the amount text; the columns are untyped, so the
        ' amount can hold text like "2 _ 3 : 15".
        Dim dtlistavamel As New DataTable
        dtlistavamel.Columns.Add("name")
        dtlistavamel.Columns.Add("noe")
        dtlistavamel.Columns.Add("magdar")

        Dim sharh_ekhtari As String
        Dim dt_kol_karkard_pardkht As SqlClient.SqlDataAdapter
        Dim dtnew As DataTable
        Dim dtex As DataTable
        Dim j As Integer
        Dim i As Integer

        If DataGridView1.Rows.Count > 0 Then
            'دریافت اطلاعات کارکرد یک پرسنل
            dtnew = New DataTable
            dt_kol_karkard_pardkht = New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            dt_kol_karkard_pardkht.SelectCommand.CommandType = CommandType.StoredProcedure
            dt_kol_karkard_pardkht.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog1.t1.Text))
            dt_kol_karkard_pardkht.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1))
            dt_kol_karkard_pardkht.Fill(dtnew)

            'کارکرد ناموثر
            With dtnew.DefaultView
                ' Filters the stored procedure's rows by Val(t4.Text) as code_estekhdam and
                ' olaviat other than 10, then lists each row's column 9 and 13 with an empty
                ' amount.
                .RowFilter = " code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog1.t4.Text) & "' and olaviat<>'10'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  "
            End With
            If dtnew.DefaultView.Count > 0 Then

                For i = 0 To dtnew.DefaultView.Count - 1
                    dtlistavamel.Rows.Add(Trim(dtnew.DefaultView(i).Item(9).ToString), Trim(dtnew.DefaultView(i).Item(13).ToString), 0)

                Next

                ' Added only when the filter kept rows; it receives its amount from the grid
                ' further down.
                dtlistavamel.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If

        Dim rep_fish_hogog1 As New rep_fish_hogog
        rep_set.seting(rep_fish_hogog1)
        Dim etlate_mahane As New DataTable
        Dim kosorat_mahane As New DataTable

        etlate_mahane.Columns.Add("name")
        ' Amounts are typed Decimal so the report gets numbers, not text.
        etlate_mahane.Columns.Add("magdar", GetType(Decimal))
        kosorat_mahane.Columns.Add("name")
        kosorat_mahane.Columns.Add("magdar", GetType(Decimal))

        If dtlistavamel.Rows.Count > 0 Then
            dtex = New DataTable
            For i = 0 To dtlistavamel.Rows.Count - 1
                Dim day As Integer = 0
                Dim time_hour As Integer = 0
                Dim time_minute As Integer = 0
                sharh_ekhtari = ""
                ' Same day, hour and minute reading as in print, but for the slip's employee (cell
                ' 0 of row_count) and for exactly the chosen year and month.
                dtex = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog1.t4.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog1.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex) + 1 & " and code_p=N'" & sql_str(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "' and name like N'%" & sql_str(Trim(dtlistavamel.Rows(i).Item(0).ToString)) & "%' and noe like N'%k%'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
                If dtex.Rows.Count > 0 Then


                    For k = 0 To dtex.Rows.Count - 1
                        If InStr(dtex.Rows(k).Item(0).ToString, "روز") <> 0 Then
                            day = Val(dtex.Rows(k).Item(1).ToString)
                        End If
                        If InStr(dtex.Rows(k).Item(0).ToString, "مورد") <> 0 Then
                            day = Val(dtex.Rows(k).Item(1).ToString)
                        End If

                        If InStr(dtex.Rows(k).Item(0).ToString, "ساعت") <> 0 Then
                            time_hour = Val(dtex.Rows(k).Item(1).ToString)
                        End If

                        If InStr(dtex.Rows(k).Item(0).ToString, "دقیقه") <> 0 Then
                            time_minute = Val(dtex.Rows(k).Item(1).ToString)
                        End If


                    Next

                End If
                If day > 0 And (time_hour > 0 Or time_minute > 0) Then
                    sharh_ekhtari = day.ToString & " _ " & time_hour.ToString & " : " & time_minute.ToString

                End If
                If day = 0 And (time_hour > 0 Or time_minute > 0) Then
                    sharh_ekhtari = time_hour.ToString & " : " & time_minute.ToString
                End If
                If day > 0 And (time_hour = 0 And time_minute = 0) Then
                    sharh_ekhtari = day.ToString
                End If

                ' The result, empty when nothing matched, replaces the 0 placed in the amount
                ' column.
                dtlistavamel.Rows(i).Item(2) = sharh_ekhtari
            Next

        End If
        For j = 2 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(j).Visible = True Then
                ' Four named codes count as kosorat and sum_moavage as etlate besides the
                ' first-letter rules below; zero amounts are left off the slip.
                If Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k" Then
                    If Not Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) = 0 Then
                        kosorat_mahane.Rows.Add(Trim(DataGridView1.Columns(j).HeaderText), Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString))

                    End If
                End If

                If Trim(DataGridView1.Columns(j).Name) = "sum_moavage" Then
                    If Not Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) = 0 Then
                        etlate_mahane.Rows.Add(Trim(DataGridView1.Columns(j).HeaderText), Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString))

                    End If
                End If
                ' M columns other than "کارکرد موثر" are listed under etlate_mahane; that one's
                ' amount goes into the work list row of the same name. o and v columns are
                ' kosorat.
                Select Case Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)
                    Case "M"

                        If Not Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) = 0 Then
                            If Not Trim(DataGridView1.Columns(j).HeaderText) = "کارکرد موثر" Then

                                etlate_mahane.Rows.Add(Trim(DataGridView1.Columns(j).HeaderText), Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString))


                            Else
                                ' The "کارکرد موثر" row exists only when the stored procedure
                                ' filter kept rows, so otherwise the amount is dropped.
                                If dtlistavamel.Rows.Count > 0 Then
                                    For k = 0 To dtlistavamel.Rows.Count - 1

                                        If Trim(dtlistavamel.Rows(k).Item(0).ToString) = "کارکرد موثر" Then
                                            dtlistavamel.Rows(k).Item(2) = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)

                                        End If
                                    Next

                                End If

                            End If
                        End If
                    Case "o", "v"
                        If Not Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) = 0 Then
                            kosorat_mahane.Rows.Add(Trim(DataGridView1.Columns(j).HeaderText), Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString))

                        End If

                End Select
            End If

            ' sum_daryafti gives the paid amount, read even when its column is hidden; it stays 0
            ' if there is no such column.
            If Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                tot_karkard = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString())
            End If
        Next
        ' The slip has as many rows as the longest of the three lists, e.g. 3 work lines, 5 etlate
        ' and 2 kosorat give 5 rows, with work cells blank in rows 3 and 4 and kosorat cells blank
        ' in rows 2 to 4.
        Dim count_shomarande As Integer = 0
        If dtlistavamel.Rows.Count > 0 Then count_shomarande = dtlistavamel.Rows.Count
        If etlate_mahane.Rows.Count > count_shomarande Then count_shomarande = etlate_mahane.Rows.Count
        If kosorat_mahane.Rows.Count > count_shomarande Then count_shomarande = kosorat_mahane.Rows.Count

        If count_shomarande > 0 Then
            For i = 0 To count_shomarande - 1
                ' Blank rows are created first so the three lists can be written into the same
                ' rows by index.
                DsTest.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next

            If dtlistavamel.Rows.Count > 0 Then
                For i = 0 To dtlistavamel.Rows.Count - 1
                    ' Work list: item 0 takes the name, item 1 the amount or time text.
                    DsTest.Tables("fish_hogog").Rows(i).Item(0) = dtlistavamel.Rows(i).Item(0)
                    DsTest.Tables("fish_hogog").Rows(i).Item(1) = dtlistavamel.Rows(i).Item(2)
                Next
            End If

            If etlate_mahane.Rows.Count > 0 Then
                For i = 0 To etlate_mahane.Rows.Count - 1
                    DsTest.Tables("fish_hogog").Rows(i).Item(2) = etlate_mahane.Rows(i).Item(0)
                    DsTest.Tables("fish_hogog").Rows(i).Item(3) = etlate_mahane.Rows(i).Item(1)
                Next
            End If

            If kosorat_mahane.Rows.Count > 0 Then
                For i = 0 To kosorat_mahane.Rows.Count - 1
                    DsTest.Tables("fish_hogog").Rows(i).Item(4) = kosorat_mahane.Rows(i).Item(0)
                    DsTest.Tables("fish_hogog").Rows(i).Item(5) = kosorat_mahane.Rows(i).Item(1)
                Next
            End If

        End If
        rep_fish_hogog1.SetDataSource(DsTest)
        rep_fish_hogog1.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog1.t1.Text))
        rep_fish_hogog1.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1)))
        rep_fish_hogog1.SetParameterValue("shercat", Trim(set_data.name_shercat))
        rep_fish_hogog1.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        rep_fish_hogog1.SetParameterValue("mablag_pardakhty", tot_karkard)
        ' Account number from p_ep_bank_show: this employee's row with the latest tarikh_ejra not
        ' after year/month/01 of the report month, the month written without padding, e.g. Y/7/01.
        Dim dt As DataTable = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where tarikh_ejra<='" & sql_str(Trim(G_Frm_M_gozaresh_Hogog1.t1.Text)) & "/" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1).ToString & "/01'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where tarikh_ejra<='" & sql_str(Trim(G_Frm_M_gozaresh_Hogog1.t1.Text)) & "/" & Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1).ToString & "/01' and code_p=N'" & sql_str(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  )and code_p=N'" & sql_str(Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)) & "'", ClsFunction.DataType.DataTable)
        Dim shomare_hesab_coud As String = ""
        If dt.Rows.Count > 0 Then
            shomare_hesab_coud = Trim(dt.Rows(0).Item(0).ToString)
        End If
        Dim mab_horof As String = ""
        ' If tabdel_harf throws, the text amount stays empty and the sentence below is built
        ' without it.
        Try

            mab_horof = DateFunction.tabdel_harf(tot_karkard.ToString)

        Catch ex As Exception

        End Try


        rep_fish_hogog1.SetParameterValue("mablag_pardakhty_ba_horof", mab_horof)
        ' The sentence joins the text amount, the month name, the year from t1 and the account
        ' number by plain concatenation.
        rep_fish_hogog1.SetParameterValue("sharh", "مبلغ " & mab_horof & " حقوق مزایای ماه " & DateFunction.set_name_mah(Val(G_Frm_M_gozaresh_Hogog1.c1.SelectedIndex + 1)) & " سال" & Trim(G_Frm_M_gozaresh_Hogog1.t1.Text) & "به شماره حساب" & shomare_hesab_coud & " واریز شد")

        rep_fish_hogog1.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rep_fish_hogog1.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))

        If noe = "taki" Then

            Form_gozaresh.CrystalReportViewer1.ReportSource = rep_fish_hogog1
            Form_gozaresh.ShowDialog()
        Else
            ' PrintToPrinter(1, False, 1, 1000) prints one copy, uncollated, pages 1 to 1000, with
            ' no preview.
            rep_fish_hogog1.PrintToPrinter(1, False, 1, 1000)

        End If

    End Sub
    ''' <summary>
    ''' Prints the slip of the current row; it needs exactly one selected row and at least three
    ''' rows, and the last row, the total row, gets the same error as no selection.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                GoTo tag1
            End If
            Call print_fish(DataGridView1.CurrentCell.RowIndex, "taki")

        Else
tag1:
            Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, prints slips straight to the printer for rows 1 through Count − 2, so
    ''' the last row is not printed.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        If DataGridView1.Rows.Count > 2 Then
            ' Answering No stops; any other answer goes on to print.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید برای همه پرسنل انتخابی فیش حقوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            For i = 1 To DataGridView1.Rows.Count - 2
                Call print_fish(i, "hame")
            Next
        End If

    End Sub

    ''' <summary>
    ''' Plans the printout before printing: splits the columns into column pages that fit the page
    ''' width, then the visible rows into bands that fit the height, and stores one pageDetails per
    ''' band and column page in pages.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' With OriginAtMargins set and all margins 0, drawing coordinates start at the page's
        ' top-left corner.
        PrintDocument1.OriginAtMargins = True
        PrintDocument1.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        pages = New Dictionary(Of Integer, pageDetails)


        Dim columnsWide As Integer
        Dim columnWidth As Integer
        Dim rowsTall As Integer
        Dim rowHeight As Integer
        ' Usable width is the printable width less 40, e.g. a printable width of 827 gives 787;
        ' height also loses 150 for the title area.
        Dim pageWidth As Integer = CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Width) - 40 ' 40 for a margin
        Dim pageHeight As Integer = CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Height) - 40 - 150 ' 150 for the heading
        Dim currentPageNumber As Integer = 0

        ' *** MAKE A NEW PAGEDETAILS ***
        pages.Add(currentPageNumber, New pageDetails)

        ' *** FIGURE OUT THE COLUMNS ***
        columnsWide = 0
        columnWidth = DataGridView1.RowHeadersWidth

        ' Columns are measured from the last index down, starting from RowHeadersWidth. When the
        ' next column would reach pageWidth, the current page records its count and a new entry
        ' starts with startCol at that column. Example: row headers 40 and five columns of 150
        ' against 787: 40 + 4 × 150 = 640 fits, the fifth would make 790, so page 0 records 4
        ' columns and a second entry starts at column 0.
        For i = DataGridView1.Columns.Count - 1 To 0 Step -1
            If columnWidth + DataGridView1.Columns(i).Width < pageWidth Then   ' if there is room in the page for this column
                columnWidth += DataGridView1.Columns(i).Width  ' add this width to the columnWidth
                columnsWide += 1 ' and increment the number of columns on the page
            Else ' there is no room in the page for this column
                ' so add columnsWide to the page definition
                pages(currentPageNumber) = New pageDetails With {.columns = columnsWide, .rows = 0, .startCol = pages(currentPageNumber).startCol}
                ' The column that did not fit opens the new page, so its width starts the new
                ' running total and the count restarts at 1.
                columnWidth = DataGridView1.RowHeadersWidth + DataGridView1.Columns(i).Width ' and reset the column width
                columnsWide = 1 ' 1 is the number of columns in the page already
                currentPageNumber += 1 ' increment the page number
                ' and add a new PageDetail
                pages.Add(currentPageNumber, New pageDetails With {.startCol = i})
            End If
            ' At the first column the open page gets its count if it has none yet.
            If i = 0 Then
                If pages(currentPageNumber).columns = 0 Then
                    pages(currentPageNumber) = New pageDetails With {.columns = columnsWide, .rows = 0, .startCol = pages(currentPageNumber).startCol}
                End If
            End If
        Next

        ' Keys run from 0 with no gaps here, so maxPagesWide is the number of column pages.
        maxPagesWide = pages.Keys.Max() + 1

        ' *** NOW DO THE ROWS, USING THE MAXPAGESWIDE (from columns) TO KNOW WHERE TO ADD A NEW PAGEDETAIL ***
        currentPageNumber = 0
        rowsTall = 0
        rowHeight = DataGridView1.ColumnHeadersHeight
        ' Only visible rows are measured, starting under the column headers; when a row does not
        ' fit, the band's row count is written to all its column pages and a new band of
        ' maxPagesWide entries starts at row j.
        For j = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(j).Visible = True Then
                ' The header height counts in every band, so each band fits pageHeight with its
                ' header row.
                If rowHeight + DataGridView1.Rows(j).Height < pageHeight Then 'if there is room for another row in the page
                    rowHeight += DataGridView1.Rows(j).Height
                    rowsTall += 1
                Else
                    ' write out the number of rows to this page
                    pages(currentPageNumber) = New pageDetails With {.columns = pages(currentPageNumber).columns, _
                        .rows = rowsTall, _
                        .startCol = pages(currentPageNumber).startCol, _
                        .startRow = pages(currentPageNumber).startRow}

                    ' write out the starTCols and rows to the next columnsWide pages (all up to the current one started at 0 rows)
                    For col = 1 To maxPagesWide - 1
                        ' Copies the band's row count to its other column pages, which keep their
                        ' own columns and startCol.
                        pages(currentPageNumber + col) = New pageDetails With {.columns = pages(currentPageNumber + col).columns, _
                            .rows = rowsTall, _
                            .startCol = pages(currentPageNumber + col).startCol, _
                            .startRow = pages(currentPageNumber).startRow}
                    Next

                    ' Pages are numbered band by band: column page c of band b has key b ×
                    ' maxPagesWide + c, e.g. with 2 column pages the second page of band 1 is key
                    ' 3.
                    currentPageNumber += maxPagesWide

                    ' write out all pages just starting at 0 rows
                    For h = 0 To maxPagesWide - 1
                        ' New band entries copy columns and startCol from band 0 (keys 0 to
                        ' maxPagesWide − 1) and start at row j, the row that did not fit.
                        pages.Add(currentPageNumber + h, New pageDetails With {.columns = pages(h).columns, _
                            .rows = 0, _
                            .startCol = pages(h).startCol, _
                            .startRow = j}) ' start at row j
                    Next

                    ' The row that did not fit becomes the first row of the new band.
                    rowHeight = DataGridView1.ColumnHeadersHeight + DataGridView1.Rows(j).Height
                    rowsTall = 1
                End If
                ' At the last row, the row count is filled in for pages still at zero, which after
                ' a band change are the pages of the last band.
                If j = DataGridView1.Rows.Count - 1 Then ' last row of datagrid
                    ' write the number of rows to pages that have no rows (because we just changed the page)
                    For i = 0 To maxPagesWide - 1
                        If pages(currentPageNumber + i).rows = 0 Then
                            pages(currentPageNumber + i) = New pageDetails With {.columns = pages(currentPageNumber + i).columns, _
                                .rows = rowsTall, _
                                .startCol = pages(currentPageNumber + i).startCol, _
                                .startRow = pages(currentPageNumber + i).startRow}
                        End If
                    Next
                End If
            End If
        Next
        ' Integer division of entries by column pages gives the number of bands, e.g. 6 entries
        ' over 2 column pages make 3.
        maxPagesTall = pages.Count \ maxPagesWide
    End Sub

    ''' <summary>
    ''' Draws one planned page per call: the title, the header cells of its columns, then its rows,
    ''' and sets HasMorePages until the last entry of pages has been drawn.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim titleRect As Rectangle = New Rectangle(20, 20, CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Width), 50)
        Dim strFormat As StringFormat = New StringFormat()
        strFormat.Alignment = StringAlignment.Center
        strFormat.LineAlignment = StringAlignment.Center  ' Vertically align the text

        ' Print the title
        e.Graphics.DrawString(set_data.name_shercat & " -  گزارش عوامل حقوق  - " & set_data.date_roze, Me.Font, Brushes.Black, titleRect, strFormat)

        ' Cells are right-aligned from here on; the title above was centred.
        strFormat.Alignment = StringAlignment.Far

        Dim startX As Integer = 50
        Dim startY As Integer = titleRect.Bottom
        ' Static keeps the next page number between PrintPage events of one job; it returns to 0
        ' after the last page so the next job starts at the beginning.
        Static currentPageNumber As Integer = 0
        For pagenumber As Integer = currentPageNumber To pages.Count - 1 ' for each page
            ' This rectangle only moves startX past the row header width; no row header is drawn.
            Dim rect As Rectangle = New Rectangle(startX, startY, DataGridView1.RowHeadersWidth, DataGridView1.ColumnHeadersHeight)
            startX += rect.Width
            startY = titleRect.Bottom

            ' Columns are drawn from the highest index at the left to startCol at the right, so
            ' lower-numbered columns appear further right.
            For x = pages(pagenumber).startCol + pages(pagenumber).columns - 1 To pages(pagenumber).startCol Step -1 ' for each of the columns
                rect = New Rectangle(startX, startY, DataGridView1.Columns(x).Width, DataGridView1.ColumnHeadersHeight)
                e.Graphics.FillRectangle(New SolidBrush(SystemColors.ControlLight), rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                e.Graphics.DrawString(DataGridView1.Columns(x).HeaderCell.Value.ToString, DataGridView1.Font, Brushes.Black, rect, strFormat)
                startX += DataGridView1.Columns(x).Width
            Next
            ' Rows begin just under the header band.
            startY = titleRect.Bottom + DataGridView1.ColumnHeadersHeight

            For j = pages(pagenumber).startRow To pages(pagenumber).startRow + pages(pagenumber).rows - 1  ' for each of the rows
                ' Each row starts at the same x as the header cells: 50 plus the row header width
                ' counted in the plan.
                startX = 50 + DataGridView1.RowHeadersWidth  ' to allow for the margin and the row headers not figured into the columnsWide
                For i = pages(pagenumber).startCol + pages(pagenumber).columns - 1 To pages(pagenumber).startCol Step -1 ' each column of this row
                    rect = New Rectangle(startX, startY, DataGridView1.Columns(i).Width, DataGridView1.Rows(j).Height)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                    Try
                        ' Columns from index 2 are amounts and get digit grouping after their
                        ' commas are stripped; code and name print as they are. A cell that does
                        ' not convert, such as an empty one, throws and is drawn empty.
                        If i > 1 Then
                            e.Graphics.DrawString(Format(CType(Replace(DataGridView1(i, j).Value.ToString, ",", ""), Decimal), "###,###,###,###,###,###,###,###"), DataGridView1.Font, Brushes.Black, rect, strFormat)
                        Else
                            e.Graphics.DrawString(DataGridView1(i, j).Value.ToString, DataGridView1.Font, Brushes.Black, rect, strFormat)
                        End If

                    Catch ex As Exception
                        e.Graphics.DrawString("", DataGridView1.Font, Brushes.Black, rect, strFormat)
                    End Try
                    startX += DataGridView1.Columns(i).Width

                Next
                startY += DataGridView1.Rows(j).Height
            Next
            ' if there are more pages to print in this group - keep going!
            If Not pagenumber = pages.Count - 1 Then
                currentPageNumber = pagenumber + 1
                e.HasMorePages = True
                Exit Sub
            Else
                currentPageNumber = 0
            End If
        Next
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click


    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' An empty grid exports nothing.
        If DataGridView1.Rows.Count < 1 Then
            Exit Sub
        End If
        ClsFunction.ExportToExcel3(New DataTable, "")

    End Sub

End Class
