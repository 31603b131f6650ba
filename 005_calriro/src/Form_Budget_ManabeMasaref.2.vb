' Recomputes the summary boxes of the budget funding form for the unit and fiscal year held in
' set_data. First it deletes rows with code_g=0 from three budje_pishnahadi tables. Then it runs
' one branch chosen by noe_form: Budget_Pishnahadi, Budget_Mosavab, Budget_Motamem or
' Budget_Motamem_p. Each branch sums its own amount column from budje_pishnahadi_hazinejari and
' budje_pishnahadi_daramad, adds a percentage split taken from budje_masaref, and fills TextBoxX7,
' TextBoxX6, TextBoxX10 and TextBoxX4. A final step derives TextBoxX9, TextBoxX5, TextBoxX8 and
' TextBoxX2 by subtraction. Option Compare Text makes the noe_form comparisons ignore case.
Option Compare Text
Imports DevComponents.DotNetBar
Imports Janus
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class Form_Budget_ManabeMasaref
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads set_data, noe_form, t3 and t4, so all of them must be set
    ''' before the call. Every query builds its SQL by concatenating the set_data fields. salmali is
    ''' quoted in the budje_masaref queries and passed through Val in the others.
    ''' </summary>
    Private Sub set_jammablag()
        ' The three deletes run before any branch and for every noe_form value, so rows with
        ' code_g=0 are removed even when noe_form matches none of the stages. The table FunQry
        ' returns here is not kept.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        ' dt is reused for one query after another, and each assignment replaces the previous
        ' table.
        Dim dt As New DataTable


        If noe_form = "Budget_Pishnahadi" Then
            dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim dta As New DataTable

            Dim pmeh As Double = 0
            Dim pmad As Double = 0
            ' Splits each budje_masaref amount column into a share and a remainder for Id 4 to 6
            ' and Id -2. The *h columns are amount*percent/100 and the *d columns are
            ' amount*(100-percent)/100, each rounded to whole units. With MabP=1000 and darsadp=30
            ' this gives MabPh=300 and MabPd=700. Every branch runs this same query and reads a
            ' different column pair.
            dta = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' A SUM without GROUP BY returns one row even when no rows match, with NULL values.
            ' ToString then gives an empty string, which Val turns into 0, so pmeh and pmad come
            ' out as 0 in that case.
            If dta.Rows.Count > 0 Then
                pmeh = Val(dta.Rows(0).Item("MabPh").ToString())
                pmad = Val(dta.Rows(0).Item("MabPd").ToString())
            End If

            ' Adds the code_k=1 total of mab_pishnadi to the share from budje_masaref. A total of
            ' 4000 with MabPh=300 shows 4300 in TextBoxX7. The Double becomes text without
            ' thousands separators.
            dt = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where    code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString()) + pmeh
            Else
                TextBoxX7.Text = pmeh
            End If
            ' The /100 treats sahm_jari as a percentage, so a row with mab_boje_p=2000 and
            ' sahm_jari=60 adds 1200 before rounding. In this branch only rows with code_g>0
            ' count.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString())
            Else
                ' An empty TextBoxX6 is read as 0 by Val when TextBoxX9 and TextBoxX5 are computed
                ' at the end.
                TextBoxX6.Text = ""
            End If
            ' The code_k<>1, code_g>0 total plus the remainder pmad goes into both TextBoxX10 and
            ' TextBoxX4, so the two boxes hold the same value after this branch.
            dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_k<>1 and  code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString()) + pmad
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString()) + pmad
            Else
                TextBoxX10.Text = pmad
                TextBoxX4.Text = pmad
            End If
        End If

        ' This branch reads mab_mosavab and the MabMs split. Unlike the Budget_Pishnahadi branch,
        ' its hazinejari and daramad queries do not filter on code_g.
        If noe_form = "Budget_Mosavab" Then

            dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            ' dt keeps this code_k=1 total while dta is queried and is read only after meho is
            ' set. No other query may be assigned to dt before TextBoxX7 is filled, or that total
            ' would be lost.
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim dta As New DataTable

            Dim meho As Double = 0
            Dim mado As Double = 0
            dta = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dta.Rows.Count > 0 Then
                ' meho and mado take the MabMs share and remainder. For example, MabMs=800 with
                ' darsadmd=25 gives 200 and 600.
                meho = Val(dta.Rows(0).Item("MabMsh").ToString())
                mado = Val(dta.Rows(0).Item("MabMsd").ToString())
            End If

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString()) + meho
            Else
                TextBoxX7.Text = meho
            End If
            ' Uses sahm_jari_m as the percentage for mab_boje_m, rounded to whole units after the
            ' /100.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString())
            Else
                TextBoxX6.Text = ""
            End If
            ' Here the code_k<>1 filter alone splits the mosavab total from the code_k=1 part that
            ' went into TextBoxX7.
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k<>1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString()) + mado
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString()) + mado
            Else
                TextBoxX10.Text = mado
                TextBoxX4.Text = mado
            End If
        End If
        ' This branch reads mab_motamem and the MabMt split. Like the Budget_Mosavab branch, dt
        ' holds the code_k=1 total across the dta query until TextBoxX7 is filled.
        If noe_form = "Budget_Motamem" Then

            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim dta As New DataTable

            Dim momo As Double = 0
            Dim momt As Double = 0
            dta = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dta.Rows.Count > 0 Then
                ' momo and momt take the MabMt share and remainder, MabMt*darsadmt/100 and
                ' MabMt*(100-darsadmt)/100.
                momo = Val(dta.Rows(0).Item("MabMth").ToString())
                momt = Val(dta.Rows(0).Item("MabMtd").ToString())
            End If

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString()) + momo
            Else
                TextBoxX7.Text = momo
            End If
            ' Uses sahm_jarie_motamem as the percentage for mab_boje_motamem.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString())
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k<>1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString()) + momt
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString()) + momt
            Else
                TextBoxX10.Text = momt
                TextBoxX4.Text = momt
            End If
        End If
        ' This branch reads mab_motamem_p and the MabMtP split, with dt again holding the code_k=1
        ' total until TextBoxX7 is filled.
        If noe_form = "Budget_Motamem_p" Then
            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim dta As New DataTable

            dta = objDbfunctions.FunQry(" select sum(MabMtP),sum(MabMt) from  budje_masaref   where ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim moto As Double = 0
            Dim motd As Double = 0
            ' moto and motd are taken from this query's MabMtPh and MabMtPd columns.
            dta = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dta.Rows.Count > 0 Then
                moto = Val(dta.Rows(0).Item("MabMtPh").ToString())
                motd = Val(dta.Rows(0).Item("MabMtPd").ToString())
            End If

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString()) + moto
            Else
                TextBoxX7.Text = moto
            End If
            ' Uses sahm_jarie_motamem_p as the percentage, in the same way as the other daramad
            ' share queries.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString())
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k<>1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString()) + motd
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString()) + motd
            Else
                TextBoxX10.Text = motd
                TextBoxX4.Text = motd
            End If

        End If

        ' Runs after whichever branch matched, or on the boxes' previous contents if none did.
        ' Commas are stripped because Val stops at the first comma, so "1,234" would read as 1.
        TextBoxX9.Text = Val(Replace(t3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        ' TextBoxX5 is the daramad share minus the code_k=1 total, and it goes negative when the
        ' code_k=1 total is larger.
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        ' Depends on the TextBoxX9 value set two lines earlier, so this line must follow it. With
        ' t3=5000, TextBoxX6=3000 and TextBoxX10=1500, TextBoxX9 becomes 2000 and TextBoxX8
        ' becomes 500.
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        ' Uses only t3 and t4. This method never writes either box, so their values come from
        ' elsewhere on the form.
        TextBoxX2.Text = Val(Replace(t3.Text, ",", "")) - Val(Replace(t4.Text, ",", ""))
    End Sub

End Class
