' Loads a year's proposed running-cost budget lines into a grid, fills blank history amounts from
' ledger and prior-year tables, and totals the wider budget position into text boxes. dg_show
' builds the grid from a table-valued function plus a union summary row. mohasebe walks those grid
' rows and hands each to sabt2. set_jammablag recomputes the summary boxes and decides which cells
' of the current row can be edited. They share form fields for organisation codes, year values and
' the filter fragments s1, s2 and s, so set_jammablag's first sum follows whatever s dg_show last
' built.
Option Compare Text
Imports Miritor.SHRPfunctions
Imports Miritor.UserControls
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariShora
    Inherits System.Windows.Forms.Form

    Private Sub dg_show()
        ' Clears rows whose code_g is 0 before each load; the summary row added below also carries
        ' 0 in its code columns.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari where code_g=0", ClsFunction.DataType.DataTable)
        s = ""
        ' Index 0 of ComboBoxEx1 selects code_k 1 and any other index selects code_k 2; the
        ' fragment is kept in the field s, which set_jammablag appends too.
        If ComboBoxEx1.SelectedIndex = 0 Then
            s = " and (code_g='" & CodeGHazine & "'  and code_k='1' ) "
        Else
            s = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "
        End If
        Dim dt As New DataTable
        Dim qry As String = ""
        ' For these years, unless the divisor is 1000, the approved amount is rescaled when no
        ' proposal exists: with mab_mosavab_salgabl 4000 and TagsimArgam 100 the grid shows
        ' 4000*1000/100 = 40000. The summary row applies the same rule inside its sum.
        If (salmali = 1396 And TagsimArgam <> 1000) Or (sal = 1397 And TagsimArgam <> 1000) Then

            qry = " select code_h,name_t2,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,case when mab_pishnadi ='0' or mab_pishnadi is null  then((mab_mosavab_salgabl*1000)/" & TagsimArgam & ") else mab_mosavab_salgabl end  as mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi,code_g,code_k,code_m,code_t,code_t2,'1' as noe" & _
                       " from budje_pishnahadi_hazinejari_f_showShora(" & code_sal_gabl & "," & code_sal_magabl & "," & (sal - 1).ToString & "," & (sal - 2).ToString & "," & TagsimArgam & ")  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  "
            ' The union adds one summary row. Its noe '2' sorts it after every detail row (noe
            ' '1'), and because there is no GROUP BY the aggregate yields this row even when no
            ' detail rows match, with null sums.
            qry = qry & " union select '','جمع' as a,'0',sum(mab_g_salmagabl),'0',sum(case when mab_pishnadi ='0' or mab_pishnadi is null  then((mab_mosavab_salgabl*1000)/" & TagsimArgam & ") else mab_mosavab_salgabl end  ) as mab_mosavab_salgabl,'0',sum(mab_pishnadi),'0','0','0','0','0','2' as noe" & _
                               " from budje_pishnahadi_hazinejari_f_showShora(" & code_sal_gabl & "," & code_sal_magabl & "," & (sal - 1).ToString & "," & (sal - 2).ToString & "," & TagsimArgam & ")  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  order by noe,code_h"
        Else
            qry = " select code_h,name_t2,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi,code_g,code_k,code_m,code_t,code_t2,'1' as noe" & _
                       " from budje_pishnahadi_hazinejari_f_showShora(" & code_sal_gabl & "," & code_sal_magabl & "," & (sal - 1).ToString & "," & (sal - 2).ToString & "," & TagsimArgam & ")  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  "
            qry = qry & " union select '','جمع' as a,'0',sum(mab_g_salmagabl),'0',sum(mab_mosavab_salgabl),'0',sum(mab_pishnadi),'0','0','0','0','0','2' as noe" & _
                                                  " from budje_pishnahadi_hazinejari_f_showShora(" & code_sal_gabl & "," & code_sal_magabl & "," & (sal - 1).ToString & "," & (sal - 2).ToString & "," & TagsimArgam & ")  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  order by noe,code_h"
        End If

        dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        ' Columns are mapped by position, so the designer's column order must match these indexes;
        ' columns 8 to 12 hold the five account codes that mohasebe reads back.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "tadad_g_salmagabl"
        DataGridView1.Columns(3).DataPropertyName = "mab_g_salmagabl"
        DataGridView1.Columns(4).DataPropertyName = "tadad_mosavab_salgab"
        DataGridView1.Columns(5).DataPropertyName = "mab_mosavab_salgabl"
        DataGridView1.Columns(6).DataPropertyName = "tadad_pishnadi"
        DataGridView1.Columns(7).DataPropertyName = "mab_pishnadi"
        DataGridView1.Columns(8).DataPropertyName = "code_g"
        DataGridView1.Columns(9).DataPropertyName = "code_k"
        DataGridView1.Columns(10).DataPropertyName = "code_m"
        DataGridView1.Columns(11).DataPropertyName = "code_t"
        DataGridView1.Columns(12).DataPropertyName = "code_t2"
        ' Because of the sort order, the last row is the summary row and is the one tinted.
        If dt.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        ' Errors here, such as no rows or a hidden column 2, are swallowed so loading still
        ' completes.
        Try
            ' With jostajo set the selection is painted white and focus is left alone; otherwise
            ' the grid takes focus on the first row's third column.
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' For each grid row, fills a zero column 3 from the ledger of two years back and a zero column
    ''' 5 from last year's table, then passes the row index to sabt2. The summary row is included,
    ''' with zeros in its code columns.
    ''' </summary>
    Public Sub mohasebe()
        If DataGridView1.Rows.Count > 0 Then
            Dim dt As New DataTable
            ' These locals shadow the form fields of the same names used by dg_show. Each stays 0
            ' when sal_mali has no year starting on the given date; for sal 1400 the lookups use
            ' '1399/01/01' and '1398/01/01'.
            Dim code_sal_gabl As Integer = 0
            Dim code_sal_magabl As Integer = 0
            dt = objDbfunctions.FunQry(" select code from sal_mali where shoro='" & (sal - 1).ToString & "/01/01' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then code_sal_gabl = Val(dt.Rows(0)(0).ToString)
            dt = objDbfunctions.FunQry(" select code from sal_mali where shoro='" & (sal - 2).ToString & "/01/01' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then code_sal_magabl = Val(dt.Rows(0)(0).ToString)
            For i As Integer = 0 To DataGridView1.Rows.Count - 1

                ' Column 3 falls back to sum(mab_bad) minus sum(mab_bas) in sanad for year sal-2,
                ' leaving out noe 1 and 2 and matching the row's five codes. The result is divided
                ' by 1000 and rounded. Math.Round rounds halves to even, so 2500 gives 2 and 3500
                ' gives 4.
                If Val(DataGridView1.Rows(i).Cells(3).Value.ToString) = 0 Then
                    dt = objDbfunctions.FunQry("select sum(mab_bad)-sum (mab_bas) from sanad where noe<>'2' and noe<>'1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & code_sal_magabl & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "  and code_t2=" & Val(DataGridView1.Rows(i).Cells(12).Value.ToString) & " ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        DataGridView1.Rows(i).Cells(3).Value = Math.Round(Val(dt.Rows(0)(0).ToString) / 1000)
                    End If
                End If
                ' An empty approved amount is taken from last year's revised running-cost budget, scaled the
                ' same way. When several rows match, only the first is used.
                If Val(DataGridView1.Rows(i).Cells(5).Value.ToString) = 0 Then
                    dt = objDbfunctions.FunQry("select mab_motamem from budje_pishnahadi_hazinejari where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & code_sal_gabl & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "  and code_t2=" & Val(DataGridView1.Rows(i).Cells(12).Value.ToString) & " ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        DataGridView1.Rows(i).Cells(5).Value = Math.Round(Val(dt.Rows(0)(0).ToString) / 1000)
                    End If
                End If
                ' Called for every row, including rows whose amounts were not changed above.
                sabt2(i)
            Next

        End If
    End Sub
    ''' <summary>
    ''' Refreshes the summary boxes from table sums for the current organisation and year, then
    ''' derives the balance boxes and sets which cells of the current row may be edited.
    ''' </summary>
    Private Sub set_jammablag()
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        Dim dt As New DataTable
        Dim kval As String = ""
        If ComboBoxEx1.SelectedIndex = 0 Then
            kval = " code_k='1' and  "
        Else
            kval = " code_k='2' and  "
        End If
        ' Only this sum follows the grid's filters: code_k from the combo plus s1, s2 and s.
        ' TextBoxX7 below sums running costs for every code.
        dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_g>0 and  " & kval & "  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A null sum gives empty text and Val turns that into 0, so an empty result shows 0.
            ' The Else branch runs only if no row comes back at all.
            TextBoxX4.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX4.Text = ""
        End If
        dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If
        dt = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX7.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX7.Text = ""
        End If
        ' sahm_jari acts as a percentage: a mab_boje_p of 2000 at 30 contributes 600 before the
        ' total is rounded.
        dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If
        dt = objDbfunctions.FunQry("select sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX10.Text = ""
        End If
        ' Commas are stripped because Val stops at the first one, so Val("1,200") is 1. Order
        ' matters: X9 feeds X8 and X1 feeds X2. With X3 1000, X6 300, X7 250 and X10 400 the
        ' results are X9 700, X5 50, X8 300, X1 650 and X2 350.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))


        ' Without a current row these lines throw, and the error is ignored.
        Try


            ' Once sabt_form is set the whole current row is locked. Otherwise columns 0 and 1
            ' stay locked, and columns 2, 4 and 6 are editable only when column 10 (code_m) is 1.
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(6).ReadOnly = True

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Unless flag is set, removes the FrmFlag record for this form, the current user, code '0' and
    ''' the current year and organisation codes.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
    End Sub

End Class
