' Fills a budget summary panel for one organisational unit and fiscal year. It first deletes rows
' with code_g=0 from three proposal tables. Then, depending on which of four budget stages
' noe_form names, it sums revenue and current-expense amounts and adds the percentage-split shares
' of matching budje_masaref rows, writing the totals into text boxes. Finally it derives balances
' from those boxes. Option Compare Text makes the noe_form string comparisons below
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Janus.Windows.GridEX
Imports System.Data.OleDb

Partial Public Class Form_Budget_Masaref2
    Inherits System.Windows.Forms.Form

#Region "Private Sub set_jammablag()"
    ''' <summary>
    ''' Reads noe_form, set_data (codes code_a, code_sh, code_b, code_da, code_dy and id_salmali)
    ''' and objDbfunctions, so these must be set before the call. If noe_form matches none of the
    ''' four stage names, only the deletions and the closing arithmetic run, and the arithmetic
    ''' works on whatever the text boxes already hold.
    ''' </summary>
    Private Sub set_jammablag()
        ' These deletes carry no unit or year filter, so code_g=0 rows go for every unit and year,
        ' not only the current one. Because they run before any sum, such rows can never reach the
        ' totals computed below.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        Dim dt As New DataTable
        ' All four branches fill the same boxes the same way and differ only in the stage columns
        ' they read. TextBoxX3 is total revenue, TextBoxX6 the revenue share weighted by a
        ' percentage column, TextBoxX7 the code_k=1 expense sum plus the first masaref share, and
        ' TextBoxX10/TextBoxX4 the code_k<>1 expense sum plus the complementary share.
        If noe_form = "Budget_Pishnahadi" Then
            ' SUM always returns one row, even when nothing matches; its NULL becomes "" through
            ' ToString, and Val("") is 0, so the box shows 0. The Else branch runs only if the
            ' query returns no row at all. salmali is compared here as a number via Val, but it is
            ' quoted as text in the budje_masaref queries.
            dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            Dim dts As New DataTable
            Dim mabPh As Double = 0
            Dim mabPd As Double = 0

            ' Splits each budje_masaref amount by its own percentage column: the darsad part and
            ' the 100-darsad part are summed separately and then rounded to whole units. For
            ' example, MabP=1000 with darsadp=30 gives MabPh=round(30000/100)=300 and
            ' MabPd=round(70000/100)=700. Only rows with Id 4, 5, 6 or -2 count, and this branch
            ' uses only the MabP pair.
            dts = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then
                mabPh = Val(dts.Rows(0).Item("MabPh").ToString)
                mabPd = Val(dts.Rows(0).Item("MabPd").ToString)
            End If

            ' This query has no code_g>0 filter, but the deletes above have already removed
            ' code_g=0 rows. If no masaref rows matched, mabPh stays 0, so the box still gets the
            ' plain expense sum.
            dt = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where    code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString) + mabPh
            Else
                TextBoxX7.Text = mabPh
            End If
            ' Weights each revenue row by its sahm_jari percentage before rounding. For example,
            ' mab_boje_p=2000 with sahm_jari=40 contributes 800.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If

            ' The same value goes into both TextBoxX10 and TextBoxX4, so the two boxes always
            ' agree after this method runs. The closing arithmetic reads only TextBoxX10.
            dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_k<>1 and  code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString) + mabPd
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString) + mabPd
            Else
                TextBoxX10.Text = mabPd
                TextBoxX4.Text = mabPd
            End If

        End If
        ' The approved-stage branch reads mab_boje_m and mab_mosavab and takes the MabMs split
        ' pair. Unlike the proposal branch, its revenue queries carry no code_g>0 condition.
        If noe_form = "Budget_Mosavab" Then
            dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            ' The result sits in dt while dtm is fetched and is read only afterwards. The two
            ' queries are independent of each other, so their order does not affect the output.
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim mabMsh As Double = 0
            Dim mabMsd As Double = 0
            Dim dtm As New DataTable
            ' Same split query as in the proposal branch. Only the MabMsh and MabMsd columns are
            ' read here, so a row whose darsadmd is 100 puts its whole MabMs into TextBoxX7 and
            ' none into TextBoxX10.
            dtm = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtm.Rows.Count > 0 Then
                mabMsh = Val(dtm.Rows(0).Item("MabMsh").ToString)
                mabMsd = Val(dtm.Rows(0).Item("MabMsd").ToString)
            End If
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString) + mabMsh
            Else
                TextBoxX7.Text = mabMsh
            End If
            ' The revenue share uses sahm_jari_m, the approved-stage percentage, rather than
            ' sahm_jari.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If

            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k<>1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString) + mabMsd
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString) + mabMsd
            Else
                TextBoxX10.Text = mabMsd
                TextBoxX4.Text = mabMsd
            End If

        End If
        ' The supplementary-stage branch reads mab_boje_motamem and mab_motamem, takes the MabMt
        ' split pair, and weights revenue by sahm_jarie_motamem.
        If noe_form = "Budget_Motamem" Then
            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim mabMth As Double = 0
            Dim mabMtd As Double = 0
            Dim dtm As New DataTable
            ' Only MabMth and MabMtd are read from this result; the remaining columns are computed
            ' but ignored in this branch.
            dtm = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtm.Rows.Count > 0 Then
                mabMth = Val(dtm.Rows(0).Item("MabMth").ToString)
                mabMtd = Val(dtm.Rows(0).Item("MabMtd").ToString)
            End If
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString) + mabMth
            Else
                TextBoxX7.Text = mabMth
            End If
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k<>1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString) + mabMtd
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString) + mabMtd
            Else
                TextBoxX10.Text = mabMtd
                TextBoxX4.Text = mabMtd
            End If

        End If
        ' The supplementary-proposal branch reads the _p columns and takes the MabMtP split pair.
        If noe_form = "Budget_Motamem_p" Then
            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim dtm_p As New DataTable
            Dim mabMtPd As Double = 0
            Dim mabMtPh As Double = 0
            dtm_p = objDbfunctions.FunQry(" select sum(MabMtP),sum(MabMt) from  budje_masaref   where ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' Only this result feeds mabMtPh and mabMtPd, via the MabMtPh and MabMtPd columns.
            dtm_p = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtm_p.Rows.Count > 0 Then
                mabMtPh = Val(dtm_p.Rows(0).Item("MabMtPh").ToString)
                mabMtPd = Val(dtm_p.Rows(0).Item("MabMtPd").ToString)
            End If
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString) + mabMtPh
            Else
                TextBoxX7.Text = mabMtPh
            End If
            ' Weights revenue by sahm_jarie_motamem_p. A row with a NULL percentage adds nothing
            ' to the SQL sum.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k<>1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString) + mabMtPd
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString) + mabMtPd
            Else
                TextBoxX10.Text = mabMtPd
                TextBoxX4.Text = mabMtPd
            End If

        End If

        ' Commas are stripped before Val because Val stops at the first character it cannot read,
        ' so "1,234" would count as 1. Example: X3=5000, X6=2000, X7=1500, X10=2500 gives X9=3000
        ' (revenue not covered by the weighted share) and X5=500.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        ' Reads TextBoxX9 as written just above, so it must come after that line. With the numbers
        ' above it gives 3000-2500=500.
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))


        ' TextBoxX1 is the total of both expense boxes; with the example numbers it is
        ' 1500+2500=4000.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        ' Depends on TextBoxX1 from the previous line, so these two must stay in this order.
        ' Revenue minus total expense gives 5000-4000=1000 in the example, and a negative result
        ' means expenses exceed revenue.
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))
    End Sub
#End Region


End Class
