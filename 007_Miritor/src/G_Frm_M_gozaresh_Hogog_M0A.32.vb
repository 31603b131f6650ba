' Builds report rows for one row of DataGridView1 and appends them to the "fish_hogog" table of
' dshame. Work-time items, current-month benefit and deduction amounts, their sums from
' p_M_Mohasebe_Moavage_showFu, and loan paid/remaining figures are each collected into their own
' temporary table. The longest of these lists decides how many rows are appended, and each list is
' written into its own column range of those rows. Year, month and employment code come from
' controls on G_Frm_M_gozaresh_Hogog01a, so that form must be filled first. Every query except the
' first goes through QryHogog, which also binds the shared code_a, code_sh, code_b, code_da and
' code_dy fields.
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports Fensaro
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

#Region "M"

    Private Sub print_fishHame3(ByVal row_count As Integer, ByVal noe As String, ByVal ezafekari As Boolean)
        '-------------------------------------------------
        Dim pardakhti_khales As Decimal = 0
        ' Work-time list: item name, a type value and a display quantity. magdar is left untyped,
        ' so it can later hold strings such as "3 _ 2 : 30" or the numeric value of the extra row
        ' added below.
        Dim dte1 As New DataTable
        dte1.Columns.Add("name")
        dte1.Columns.Add("noe")
        dte1.Columns.Add("magdar")
        If DataGridView1.Rows.Count > 0 Then
            Dim dtmahane As New DataTable
            ' The combo box index is zero-based, so SelectedIndex 0 is passed as month 1.
            Dim dapmahane As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
            dapmahane.SelectCommand.CommandType = CommandType.StoredProcedure
            dapmahane.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            dapmahane.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            dapmahane.Fill(dtmahane)
            ' DataView filter syntax. It keeps rows other than the normal-work item (the first
            ' literal), rows for the chosen employment code, rows whose olaviat is not 10, and
            ' rows matching every shared code field. Only these rows become work-time items.
            dtmahane.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dtmahane.DefaultView.Count > 0 Then
                For i As Integer = 0 To dtmahane.DefaultView.Count - 1
                    ' Columns 9 and 13 are read by position, so the column order returned by the
                    ' stored procedure must not change.
                    dte1.Rows.Add(Trim(dtmahane.DefaultView.Item(i).Item(9).ToString), Trim(dtmahane.DefaultView.Item(i).Item(13).ToString), 0)
                Next
                ' A fixed extra item is added after the filtered ones with quantity 0. Its
                ' quantity is later replaced from the grid column with the same header, in the "M"
                ' branch below.
                dte1.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If
        '--------------------------------
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim dt4 As New DataTable
        Dim dt5 As New DataTable
        dt1.Columns.Add("name")
        dt1.Columns.Add("magdar", GetType(Decimal))
        dt3.Columns.Add("name")
        dt3.Columns.Add("magdar", GetType(Decimal))
        dt2.Columns.Add("name")
        dt2.Columns.Add("magdar", GetType(Decimal))
        dt4.Columns.Add("name")
        dt4.Columns.Add("magdar", GetType(Decimal))
        dt5.Columns.Add("name")
        dt5.Columns.Add("magdarg", GetType(Decimal))
        dt5.Columns.Add("magdarm", GetType(Decimal))

        ' For each work-time item, the matching rows of p_Ev_Etelaate_Mahane (noe containing k)
        ' are fetched and combined into one display string.
        If dte1.Rows.Count > 0 Then
            Dim dt_Etelaat_Er As New DataTable
            For i As Integer = 0 To dte1.Rows.Count - 1
                Dim r_ert As Integer = 0
                Dim s_ert As Integer = 0
                Dim d_ert As Integer = 0
                Dim noe_karkard As String = ""

                ' The item compared here is matched on its exact name. Every other item uses LIKE,
                ' so any stored name that contains it also matches.
                If Trim(dte1.Rows(i).Item(0).ToString) = "کارکرد عیدی" Then
                    dt_Etelaat_Er = QryHogog(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(dte1.Rows(i).Item(0).ToString), "")
                Else
                    dt_Etelaat_Er = QryHogog(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(dte1.Rows(i).Item(0).ToString), "")
                End If

                If dt_Etelaat_Er.Rows.Count > 0 Then
                    For k As Integer = 0 To dt_Etelaat_Er.Rows.Count - 1
                        ' Each returned row is classified by the word in its name. Rows for days
                        ' or for counts both feed s_ert, hours feed r_ert and minutes feed d_ert.
                        ' A later row of the same kind overwrites an earlier one.
                        If InStr(dt_Etelaat_Er.Rows(k).Item(0).ToString, "روز") <> 0 Then
                            s_ert = Val(dt_Etelaat_Er.Rows(k).Item(1).ToString)
                        End If
                        If InStr(dt_Etelaat_Er.Rows(k).Item(0).ToString, "مورد") <> 0 Then
                            s_ert = Val(dt_Etelaat_Er.Rows(k).Item(1).ToString)
                        End If
                        If InStr(dt_Etelaat_Er.Rows(k).Item(0).ToString, "ساعت") <> 0 Then
                            r_ert = Val(dt_Etelaat_Er.Rows(k).Item(1).ToString)
                        End If
                        If InStr(dt_Etelaat_Er.Rows(k).Item(0).ToString, "دقیقه") <> 0 Then
                            d_ert = Val(dt_Etelaat_Er.Rows(k).Item(1).ToString)
                        End If
                    Next
                End If

                ' Worked examples: s=3, r=2, d=30 gives "3 _ 2 : 30"; s=0, r=2, d=0 gives "2 : 0";
                ' s=3 with no hours or minutes gives "3". If all three are 0, the string stays
                ' empty.
                If s_ert > 0 And (r_ert > 0 Or d_ert > 0) Then
                    noe_karkard = s_ert.ToString & " _ " & r_ert.ToString & " : " & d_ert.ToString
                End If
                If s_ert = 0 And (r_ert > 0 Or d_ert > 0) Then
                    noe_karkard = r_ert.ToString & " : " & d_ert.ToString
                End If
                If s_ert > 0 And r_ert = 0 And d_ert = 0 Then
                    noe_karkard = s_ert.ToString
                End If
                ' The empty string also replaces the initial 0, so items with no data print blank.
                dte1.Rows(i).Item(2) = noe_karkard
            Next
        End If
        '------------------------------------------------
        Dim pardakhti As Double = 0
        Dim kosoryat_sum As Double = 0
        Dim kosoryat_soma As Double = 0
        Dim dta5 As New DataTable
        ' The loop starts at column 2 because columns 0 and 1 are copied whole into every output
        ' row. The first letter of each column's Name chooses the branch: M for benefits, o or v
        ' for deductions.
        For j As Integer = 2 To DataGridView1.Columns.Count - 1
            ' An exception anywhere in a column's processing, such as a Nothing cell value, ends
            ' work on that column only. The loop then continues with the next column and nothing
            ' is reported.
            Try
                If True Then
                    Dim gt As String = Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)
                    Select Case gt
                        Case "M"
                            If Trim(DataGridView1.Columns(j).HeaderText) = "اضافه کاری" Then

                            End If
                            ' Only non-zero cells are reported. Without ezafekari, the column with
                            ' that header is skipped even when it has a value.
                            If Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 And (ezafekari = True Or Trim(DataGridView1.Columns(j).HeaderText) <> "اضافه کاری") Then
                                If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then
                                    Dim dta3 As New DataTable
                                    Dim dta4 As New DataTable
                                    ' dta3 reads the stored current-month amount for this benefit,
                                    ' limited to names listed in p_av_moarefi_mazaya. Its value
                                    ' goes to dt1. dta4 sums the same benefit from
                                    ' p_M_Mohasebe_Moavage_showFu for the selected year and month,
                                    ' and its total goes to dt3.
                                    dta3 = QryHogog("select  magdar  from p_M_Mohasebe_Hogog where   code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and substring( noe_amalkar,1,1)='M'  and  name_amalkar in(select name_mazaya from p_av_moarefi_mazaya where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )   ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Columns(j).HeaderText), "")
                                    dta4 = QryHogog(" select isnull( sum(magdar),0) from p_M_Mohasebe_Moavage_showFu(@code_da,@code_dy ," & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ) where   code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and substring( noe_amalkar,1,1)='M'  and  name_amalkar in(select name_mazaya from p_av_moarefi_mazaya where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )    ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Columns(j).HeaderText), "")
                                    ' Zero amounts are dropped, so the benefit lists hold only
                                    ' items that print with a value.
                                    If dta3.Rows.Count > 0 Then
                                        If Val(dta3.Rows(0).Item(0)) <> 0 Then
                                            dt1.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dta3.Rows(0).Item(0)))
                                        End If
                                    End If
                                    If dta4.Rows.Count > 0 Then
                                        ' isnull(sum, 0) always returns one row, so the non-zero
                                        ' test is the only thing that keeps empty sums out of dt3.
                                        If Val(dta4.Rows(0).Item(0)) <> 0 Then
                                            dt3.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dta4.Rows(0).Item(0)))
                                        End If
                                    End If
                                Else
                                    ' This grid column carries the value for the fixed extra
                                    ' work-time row. It is written into every dte1 row with that
                                    ' name.
                                    If dte1.Rows.Count > 0 Then
                                        For k As Integer = 0 To dte1.Rows.Count - 1
                                            If Trim(dte1.Rows(k).Item(0).ToString) = "کارکرد موثر" Then dte1.Rows(k).Item(2) = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                                        Next

                                    End If
                                End If
                            End If

                        Case "o", "v"
                            Dim dta4 As New DataTable
                            ' The lookup name differs from the header for one deduction only,
                            ' while the printed name stays the column header.
                            Dim vam_name As String = DataGridView1.Columns(j).HeaderText
                            If DataGridView1.Columns(j).HeaderText = "بیمه تامین اجتماعی" Then
                                vam_name = "بیمه تامین اجتماعی سهم کارگر"
                            End If
                            Dim dta5__ As New DataTable
                            ' Current-month deduction amount, limited to names listed in
                            ' p_av_moarefi_kosorat. It goes to dt2, and the function-based sum
                            ' from dta5__ goes to dt4.
                            dta4 = QryHogog("select  magdar  from p_M_Mohasebe_Hogog where  magdar<>0 and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and substring( noe_amalkar,1,1)='o'  and  name_amalkar in(select name_kosorat from p_av_moarefi_kosorat where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )   ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), vam_name, "")
                            dta5__ = QryHogog(" select isnull( sum(magdar),0) from p_M_Mohasebe_Moavage_showFu(@code_da,@code_dy ," & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ) where   code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and substring( noe_amalkar,1,1)='o'  and  name_amalkar in(select name_kosorat from p_av_moarefi_kosorat where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )    ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), vam_name, "")
                            If dta4.Rows.Count > 0 Then
                                If Val(dta4.Rows(0).Item(0)) <> 0 Then
                                    dt2.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dta4.Rows(0).Item(0)))
                                End If
                            End If
                            If dta5__.Rows.Count > 0 Then
                                If Val(dta5__.Rows(0).Item(0)) <> 0 Then
                                    dt4.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dta5__.Rows(0).Item(0)))
                                End If
                            End If
                            '-----------------------------------------
                            dta4 = QryHogog("select  magdar  from p_M_Mohasebe_Hogog where  magdar<>0 and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and substring( noe_amalkar,1,1)='o'  and  name_amalkar in(select name_vam from p_av_vam_fardiATakhsisShow where sale_geste=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_geste=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )   ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), vam_name, "")
                            If dta4.Rows.Count > 0 Then

                                Dim Shomare_vam As Double = 0
                                Dim pardakhti_LF As Double = 0
                                Dim pardakhti_kosor As Double = 0
                                Dim pardakhti_dota As Double = 0
                                Dim pardakhti_LF_Dota As Double = 0
                                ' Only the first matching loan is used. Columns are read by
                                ' position: number, installment amount, then total loan amount
                                ' into pardakhti_dota.
                                dta5__ = QryHogog("select top(1) shomare,mablage_gest,mablage_vamA  from p_av_vam_fardiATakhsisShow where sale_geste=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_geste=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_vam=@name   ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), vam_name, "")
                                If dta5__.Rows.Count > 0 Then
                                    Shomare_vam = Val(dta5__.Rows(0).Item(0).ToString)
                                    pardakhti_LF = Val(dta5__.Rows(0).Item(1).ToString)
                                    pardakhti_dota = Val(dta5__.Rows(0).Item(2).ToString)
                                End If
                                ' Sums this deduction for every month up to and including the
                                ' selected one. With year 1402 and month 5, that covers 1402
                                ' months 1 to 5 and any earlier year. Only months where loan
                                ' number Shomare_vam had an installment are counted.
                                dta5__ = QryHogog("select   isnull( sum(magdar),0)   from p_M_Mohasebe_Hogog where  magdar<>0 and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and ((sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari<=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " ) or sal_jari<" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ) and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and substring( noe_amalkar,1,1)='o'  and  name_amalkar in(select name_vam from p_av_vam_fardiATakhsisShow where  shomare='" & (Shomare_vam) & "'   and    p_M_Mohasebe_Hogog.sal_jari=sale_geste and  p_M_Mohasebe_Hogog.mah_jari=mah_geste  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )   ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), vam_name, "")
                                If dta5__.Rows.Count > 0 Then
                                    pardakhti_kosor = Val(dta5__.Rows(0).Item(0).ToString)
                                End If
                                ' The loan row holds the name, the total deducted so far and total
                                ' loan minus that total. A loan of 10,000,000 with 3,000,000
                                ' deducted shows 7,000,000 remaining.
                                dt5.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dta5__.Rows(0).Item(0)), pardakhti_dota - pardakhti_kosor)
                            End If

                        Case Else
                    End Select
                End If
                ''------------------------------------------------------
                '------------------'------------------
                '------------------'-------mande----------
                '------------------'------------------
                If Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Then
                    ' These specially named columns are matched on both their header and their
                    ' exact column Name (@noe). They are added to the same deduction lists, dt2
                    ' and dt4.
                    Dim dt_mandeh As New DataTable
                    Dim dt_mandeh_Kosor As New DataTable
                    dt_mandeh = QryHogog("select  magdar  from p_M_Mohasebe_Hogog where  magdar<>0 and  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name and noe_amalkar=@noe    ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Columns(j).HeaderText), Trim(DataGridView1.Columns(j).Name))
                    dt_mandeh_Kosor = QryHogog(" select isnull( sum(magdar),0) from p_M_Mohasebe_Moavage_showFu(@code_da,@code_dy ," & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ) where magdar<>0 and  code_p=@code_p     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and    name_amalkar=@name  and noe_amalkar=@noe   ", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Columns(j).HeaderText), Trim(DataGridView1.Columns(j).Name))
                    '-----------------
                    If dt_mandeh.Rows.Count > 0 Then
                        If Val(dt_mandeh.Rows(0).Item(0)) <> 0 Then
                            ' A non-zero current amount is appended to dt2. It is appended after
                            ' any deductions from earlier columns, so column order in the grid
                            ' sets the print order.
                            dt2.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dt_mandeh.Rows(0).Item(0)))
                        End If
                    End If
                    If dt_mandeh_Kosor.Rows.Count > 0 Then
                        If Val(dt_mandeh_Kosor.Rows(0).Item(0)) <> 0 Then
                            dt4.Rows.Add(Trim((DataGridView1.Columns(j).HeaderText)), Val(dt_mandeh_Kosor.Rows(0).Item(0)))
                        End If
                    End If
                End If
                ''------------'------------'------------'------------
                ''------------'------------'------------'------------
                ''------------'----sume_daryafti--'------------'------------
                ''------------'------------'------------'------------
                If Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                    ' pardakhti and kosoryat_sum are not changed after being set to 0. So a
                    ' sum_daryafti cell of 5,000,000 gives pardakhti_khales = 5,000,000.
                    pardakhti_khales = Val(DataGridView1.Rows(row_count).Cells(j).Value.ToString) - pardakhti - kosoryat_sum
                End If

            Catch ex As Exception
            End Try
        Next
        '-----------MAKS 
        Dim max_j As Integer = 0
        ' max_j becomes the longest of the six lists, so the block has one row per entry of the
        ' longest list. Shorter lists leave their columns at the blank or 0 placeholders.
        If dte1.Rows.Count > 0 Then
            max_j = dte1.Rows.Count
        End If

        If dt1.Rows.Count > max_j Then
            max_j = dt1.Rows.Count
        End If
        If dt2.Rows.Count > max_j Then
            max_j = dt2.Rows.Count
        End If
        If dt3.Rows.Count > max_j Then
            max_j = dt3.Rows.Count
        End If
        If dt4.Rows.Count > max_j Then
            max_j = dt4.Rows.Count
        End If
        If dt5.Rows.Count > max_j Then
            max_j = dt5.Rows.Count
        End If

        ' Rows already present mark where this employee's block starts. All later writes are
        ' offset by row_j so earlier blocks stay untouched.
        Dim row_j As Integer = dshame.Tables("fish_hogog").Rows.Count
        If max_j > 0 Then
            For i As Integer = 0 To max_j - 1
                ' Each block row gets placeholders for columns 0–5, then the person code, grid
                ' column 1 and pardakhti_khales in columns 6–8. The same net value is repeated on
                ' every row of the block. fish_hogog needs at least 18 columns for the writes
                ' below.
                dshame.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0, Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString), Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString), pardakhti_khales)
            Next
            ' Column layout of a block: 0/1 work items and quantities, 2/3 current benefits, 4/5
            ' current deductions, 9/10 benefit sums, 13/14 deduction sums, 15/16/17 loan name,
            ' total deducted and remaining.
            If dte1.Rows.Count > 0 Then
                For l As Integer = 0 To dte1.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(l + row_j).Item(0) = dte1.Rows(l).Item(0)
                    dshame.Tables("fish_hogog").Rows(l + row_j).Item(1) = dte1.Rows(l).Item(2)
                Next
            End If
            If dt1.Rows.Count > 0 Then
                For j As Integer = 0 To dt1.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(2) = dt1.Rows(j).Item(0)
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(3) = dt1.Rows(j).Item(1)
                Next
            End If
            If dt2.Rows.Count > 0 Then
                For j As Integer = 0 To dt2.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(4) = dt2.Rows(j).Item(0)
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(5) = dt2.Rows(j).Item(1)
                Next
            End If
            If dt3.Rows.Count > 0 Then
                For j As Integer = 0 To dt3.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(9) = dt3.Rows(j).Item(0)
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(10) = dt3.Rows(j).Item(1)
                Next
            End If
            If dt4.Rows.Count > 0 Then
                For j As Integer = 0 To dt4.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(13) = dt4.Rows(j).Item(0)
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(14) = dt4.Rows(j).Item(1)
                Next
            End If
            If dt5.Rows.Count > 0 Then
                For j As Integer = 0 To dt5.Rows.Count - 1
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(15) = dt5.Rows(j).Item(0)
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(16) = dt5.Rows(j).Item(1)
                    dshame.Tables("fish_hogog").Rows(j + row_j).Item(17) = dt5.Rows(j).Item(2)
                Next
            End If
        End If
    End Sub

    Private Function QryHogog(ByVal sql As String, ByVal code_p As String, ByVal name As String, ByVal noe As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, con)
            da.SelectCommand.Parameters.AddWithValue("@code_p", code_p)
            da.SelectCommand.Parameters.AddWithValue("@name", name)
            da.SelectCommand.Parameters.AddWithValue("@noe", noe)
            ' The shared code fields are converted to strings so their parameters are always typed
            ' as text, whatever the fields' own types.
            da.SelectCommand.Parameters.AddWithValue("@code_a", Convert.ToString(code_a))
            da.SelectCommand.Parameters.AddWithValue("@code_sh", Convert.ToString(code_sh))
            da.SelectCommand.Parameters.AddWithValue("@code_b", Convert.ToString(code_b))
            da.SelectCommand.Parameters.AddWithValue("@code_da", Convert.ToString(code_da))
            da.SelectCommand.Parameters.AddWithValue("@code_dy", Convert.ToString(code_dy))
            ' Fill opens con if it is closed and closes it again afterwards. The Using block
            ' disposes the adapter once the rows are copied into dt.
            da.Fill(dt)
        End Using
        Return dt
    End Function

#End Region


End Class
