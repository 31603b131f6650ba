' Option Compare Text makes string comparisons in this file case-insensitive. The code shows a
' grid of budget rows and a totals row, computes summary amounts into text boxes, and clears a
' form flag record when the form closes. Every query filters on the same set_data values: code_a,
' code_sh, code_b, code_da, code_dy and salmali. dg_show binds the grid. set_jammablag first
' deletes code_g=0 rows, then fills TextBoxX3, X7, X6 and X10 from sums and derives the other
' boxes from those. It then sets the current grid row's read-only state, so it depends on a
' current row already existing.
Option Compare Text
Imports Janus.Windows.GridEX
Partial Public Class Form_Budget_Pishnahadi_Daramad99
    Inherits System.Windows.Forms.Form


    Public Sub dg_show()
        Dim dt As New DataTable
        ' Detail rows are tagged noe '1'. A NULL MR5 becomes 0 so the totals branch can sum it.
        Dim sql As String = "select code_h_t2,ltrim(rtrim(name_t2)) as name_t2,mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,sum_mab_p_v_g,mab_boje_p,sahm_jari,code_g,code_k,code_m,code_t,code_t2,'1' as noe ,isnull(MR5,0) as MR5 "
        ' The name1, name2 and name3 subqueries each take the first matching account name. Each
        ' level matches one more code than the last: code_k for name1, then code_m, then code_t.
        ' top(1) keeps a duplicate match from turning into an error.
        sql = sql & ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy   and  budje_pishnahadi_daramad_show.code_da=code_da   and  budje_pishnahadi_daramad_show.code_g=code_g     and  budje_pishnahadi_daramad_show.code_k=code_k )  as name1  "
        sql = sql & " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy   and  budje_pishnahadi_daramad_show.code_da=code_da   and  budje_pishnahadi_daramad_show.code_g=code_g   and  budje_pishnahadi_daramad_show.code_k=code_k    and  budje_pishnahadi_daramad_show.code_m=code_m     )  as name2  "
        sql = sql & " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy   and  budje_pishnahadi_daramad_show.code_da=code_da   and  budje_pishnahadi_daramad_show.code_g=code_g     and  budje_pishnahadi_daramad_show.code_k=code_k  and  budje_pishnahadi_daramad_show.code_m=code_m    and  budje_pishnahadi_daramad_show.code_t=code_t   )  as name3  "

        ' s1 and s2 are appended to both the detail and the totals where clauses, so the totals
        ' row always covers the same rows it sits beneath.
        sql = sql & "  from budje_pishnahadi_daramad_show  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & "   "
        ' The second branch must supply 19 columns in the same order as the first. Tagging it noe
        ' '2' and ordering by noe places it after every detail row. Because it is an aggregate
        ' with no group by, it returns one row even when nothing matches.
        sql = sql & " union select '','جمع' as a,sum(mab_p_v_g_dore_gabl),sum(mab_p_b_m_dore_gabl),sum(mab_p_v_g_sa_mabna_baravord),sum(mab_p_v_g_noh_mabna_baravord),sum(sum_mab_p_v_g),sum(mab_boje_p),'0','0','0','0','0','0','2' as noe,sum(MR5) as MR5 ,'','',''  from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & "   order by noe,code_h_t2"
        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)


        DataGridView1.DataSource = Nothing
        ' Binding uses only the designer columns mapped below. Without this, the DataTable's
        ' columns would be added to the grid as well.
        DataGridView1.AutoGenerateColumns = False

        DataGridView1.DataSource = dt
        ' Grid column positions differ from query order. MR5 goes to column 4, and the names fill
        ' columns 15 to 17 in reverse (name3, name2, name1).
        DataGridView1.Columns(0).DataPropertyName = "code_h_t2"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "mab_p_v_g_dore_gabl"
        DataGridView1.Columns(3).DataPropertyName = "mab_p_b_m_dore_gabl"
        DataGridView1.Columns(4).DataPropertyName = "MR5"
        DataGridView1.Columns(5).DataPropertyName = "mab_p_v_g_sa_mabna_baravord"
        DataGridView1.Columns(6).DataPropertyName = "mab_p_v_g_noh_mabna_baravord"
        DataGridView1.Columns(7).DataPropertyName = "sum_mab_p_v_g"
        DataGridView1.Columns(8).DataPropertyName = "mab_boje_p"

        DataGridView1.Columns(9).DataPropertyName = "sahm_jari"

        DataGridView1.Columns(10).DataPropertyName = "code_g"
        DataGridView1.Columns(11).DataPropertyName = "code_k"


        DataGridView1.Columns(12).DataPropertyName = "code_m"
        DataGridView1.Columns(13).DataPropertyName = "code_t"
        DataGridView1.Columns(14).DataPropertyName = "code_t2"
        DataGridView1.Columns(15).DataPropertyName = "name3"
        DataGridView1.Columns(16).DataPropertyName = "name2"
        DataGridView1.Columns(17).DataPropertyName = "name1"

        DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Try
            DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception

        End Try
        ' Because of the noe ordering, the last row is the totals row, and it is highlighted.
        If dt.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If

        Try
            ' jostajo is consumed once and reset. While it is set, the selection colour is white
            ' and focus is not moved. Otherwise focus goes to row 0, column 2, the first amount
            ' column. The Try absorbs the error when the grid has no rows.
            If jostajo = True Then
                jostajo = False
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            End If
        Catch ex As Exception

        End Try


    End Sub
    Public Sub set_jammablag()
        ' These deletes have no set_data filter, so they remove code_g=0 rows for every scope and
        ' year.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)

        Dim dt As New DataTable

        ' When no rows match, the sum is NULL. ToString then gives an empty string, and Val turns
        ' that into 0.
        dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If

        Dim dte As New DataTable

        Dim mablagh_paye, mablagh_moin_Daramad As Double
        mablagh_paye = 0 : mablagh_moin_Daramad = 0
        ' Rows with Id 4, 5, 6 or -2 are split by percentage. For example, MabP=1000 and
        ' darsadp=30 give MabPh=300 and MabPd=700. Here salmali is compared as quoted text, unlike
        ' the numeric comparison in the other queries. Of the eight columns, this method reads
        ' only MabPh and MabPd.
        dte = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dte.Rows.Count > 0 Then
            mablagh_paye = Val(dte.Rows(0).Item("MabPh").ToString)
            mablagh_moin_Daramad = Val(dte.Rows(0).Item("MabPd").ToString)
        End If

        dt = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where    code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            ' TextBoxX7 holds the code_k=1 proposed amounts plus the MabPh share.
            TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString) + mablagh_paye
        Else
            TextBoxX7.Text = mablagh_paye
        End If

        ' sahm_jari works as a percentage of mab_boje_p. For example, 2000 at 40 gives 800,
        ' rounded to a whole number.
        dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If
        dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_k<>1 and  code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' TextBoxX10 holds the other code_k amounts plus the MabPd share.
            TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString) + mablagh_moin_Daramad
        Else
            TextBoxX10.Text = mablagh_moin_Daramad
        End If

        ' Commas are stripped so that formatted thousands still parse. The order matters: X8 reads
        ' X9, and X2 reads X1, so those must be set first. Example: X3=10000, X6=4000, X7=3000,
        ' X10=5000 give X9=6000, X5=1000, X8=1000, X1=8000 and X2=2000.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        Try
            ' When sabt_form is set, the current row and cell are locked. Otherwise they are
            ' editable, except cells 0, 1 and 6. The Try absorbs the error when there is no
            ' current row.
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(6).ReadOnly = True
                If sal_gagl = True Then

                End If
                If sal_magabl = True Then

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' If flag is False, this removes the FrmFlag record matching this form's trimmed name, the
    ''' user's code, code '0' and the current scope. It runs through FunQry_sys rather than FunQry.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub
End Class
