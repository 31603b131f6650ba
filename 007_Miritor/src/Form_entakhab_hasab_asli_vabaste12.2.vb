' Lets the user search a list of account rows and pick one, always limited to the salmali, code_a,
' code_sh, code_b, code_da and code_dy values held in set_data. db_goroh_show loads a flat list
' from the code_hasabF function into DataGridView1. db2_show builds a merged list into the Janus
' GridEX DataGridView3 from moein_hasab, tafsili_hasab, tafsili_hasab2 and
' ertabat_zirgroh_vabaste, or from the serch_hasab_vabaste view. Both loaders build their SQL from
' set_data, set_narmafzar.NoeMali, the state of CheckBox22 and the fragments s1, s2 and s5, so
' these must be set before a loader runs. reset1 and reset2 clear those fragments and reload the
' matching grid.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports calriro
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.ControlChars
Imports Janus.Windows.GridEX
Imports Janus.Data
Partial Public Class Form_entakhab_hasab_asli_vabaste12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entering either TextBoxX1 or TextBoxX2 clears the other, so after the user moves between
    ''' them only the box being typed in still holds text.
    ''' </summary>
    Private Sub TextBoxX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.Enter
        TextBoxX1.Clear()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter
        TextBoxX2.Clear()
    End Sub

    ''' <summary>
    ''' Keeps digits and backspace and overwrites every other key. For example, typing "7" passes
    ''' IsNumeric and is kept, typing "a" fails it and is dropped, and backspace is kept so the user
    ''' can still delete.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX2.KeyPress, TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Every typed key is overwritten, so both combos can only change by picking from the list or
    ''' from code, as reset1 does.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx2.KeyPress, ComboBoxEx1.KeyPress
        e.KeyChar = ""
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs one of three queries against code_hasabF, chosen by year, NoeMali and which forms are
    ''' open, and binds the result to DataGridView1 by column position.
    ''' </summary>
    Private Sub db_goroh_show()

        ' Runs before any set_data code field is read into the query text below.
        set_data.set_code_bank()
        Dim shart_code_g As String = ""
        ' shart_code_g is set only while CheckBox22 is visible and unchecked. Example: with
        ' NoeMali = 3 it becomes " and code_g=7 ", and with NoeMali = 1 it becomes " and code_g=8
        ' ". When CheckBox22 is hidden it stays empty, and that is the case in both year-based
        ' branches below.
        If CheckBox22.Checked = False And CheckBox22.Visible = True Then
            If Fensaro.set_narmafzar.NoeMali = 3 Then
                shart_code_g = " and code_g=7 "
            Else
                shart_code_g = " and code_g=8 "
            End If
        End If
        ' ShartCodeHesab is placed straight after "where", so it ends in "and " to join the
        ' salmali condition that follows it.
        If set_narmafzar.NoeMali = 1 Then ShartCodeHesab += " code_g<>6 and "
        ' From salmali year 1399, with NoeMali = 1, CheckBox22 hidden and any of the three named
        ' forms visible, only code_g = 8 rows are returned.
        If set_data.salsalmali >= 1399 And set_narmafzar.NoeMali = 1 And (Miritor.Frm_KososoiyatAvamel.Visible Or D_Frm_Av_Marefi_Mazaya1.Visible Or D_Frm_Av_marefi_Taahodat_karfarma11.Visible) And CheckBox22.Visible = False Then
            dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & set_data.id_salmali & ",'" & set_data.code_dy & "')  where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & "  " & s1 & s2 & s5 & shart_code_g & " and code_g=8  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
        Else
            ' Same year, NoeMali and checkbox test, but with none of those forms visible: code_g 7
            ' and 8 are both excluded instead.
            If set_data.salsalmali >= 1399 And set_narmafzar.NoeMali = 1 And CheckBox22.Visible = False Then
                dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & set_data.id_salmali & ",'" & set_data.code_dy & "')  where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & "  " & s1 & s2 & s5 & shart_code_g & "  and code_g<>8 and   code_g<>7 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
            Else
                ' In every other case there is no extra code_g clause beyond shart_code_g,
                ' ShartCodeHesab and the s fragments.
                dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & set_data.id_salmali & ",'" & set_data.code_dy & "')  where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & "  " & s1 & s2 & s5 & shart_code_g & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
            End If
        End If

        DataGridView1.DataSource = Nothing
        ' With automatic columns off, the grid keeps its designer columns, and each is tied to a
        ' result field by index. The grid therefore needs at least 11 columns in the order listed.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_h"
        DataGridView1.Columns(2).DataPropertyName = "code_hm"
        DataGridView1.Columns(3).DataPropertyName = "name_m"
        DataGridView1.Columns(4).DataPropertyName = "code_hk"
        DataGridView1.Columns(5).DataPropertyName = "name_k"
        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"

        ' Clears the selection so no row appears chosen after a reload. Any exception from
        ' clearing is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F2 opens Form_tarif_hasab and reloads the list, Escape closes the form, and F12 calls
    ''' entakab.
    ''' </summary>
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' ShowDialog blocks until the other form closes, so the reload that follows runs after
            ' any edits made there. Only DataGridView1 is refreshed, not DataGridView3.
            Form_tarif_hasab.ShowDialog()
            db_goroh_show()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub

    ''' <summary>
    ''' Drops the s1 to s4 fragments before reloading, so the next db_goroh_show query no longer
    ''' carries them. It then clears the text boxes and puts the combos back on their first items.
    ''' </summary>
    Private Sub reset1()
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        db_goroh_show()

        TextBox1.Clear()
        TextBox2.Clear()

        ' The combos cannot be typed into, so setting Text from the ComboItem entries is how they
        ' return to their starting choice.
        ComboBoxEx1.Text = Trim(ComboItem1.Text)
        ComboBoxEx2.Text = Trim(ComboItem4.Text)
        ' Overrides the empty selection set inside db_goroh_show by focusing the first cell, but
        ' only when rows came back. An empty result keeps no current cell.
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)

        End If

    End Sub

#Region "گرفتن اطلاعات جدول"
    ''' <summary>
    ''' Loads DataGridView3 with each account at its deepest level: a moein row only when it has no
    ''' tafsili children, a tafsili row only when it has no tafsili_hasab2 children, every
    ''' tafsili_hasab2 row, and linked subgroup rows.
    ''' </summary>
    Private Sub db2_show()

        Dim shart_code_g As String = ""
        If CheckBox22.Checked = False And CheckBox22.Visible = True Then
            If Fensaro.set_narmafzar.NoeMali = 3 Then
                shart_code_g = " and code_g=7 "
            Else
                shart_code_g = " and code_g=8  "
            End If
        End If
        ' Unlike db_goroh_show, the code_g<>6 clause goes into the local shart_code_g here. Each
        ' of the four SELECTs below and the view query get it.
        If set_narmafzar.NoeMali = 1 Then shart_code_g = shart_code_g & " and code_g<>6  "
        ' The four-part UNION is used only from 1399 with NoeMali = 1 while CheckBox22 is hidden.
        ' Then shart_code_g holds at most the code_g<>6 clause, and each part also excludes code_g
        ' 7 and 8.
        If set_data.salsalmali >= 1399 And set_narmafzar.NoeMali = 1 And CheckBox22.Visible = False Then
            Dim qry As String = ""
            ' UNION needs the same column list in every part, so missing levels are filled with
            ' constants: code_t and code_t2 as 0, group codes as '0', and names as ''. Names for
            ' the g and k levels come from correlated subqueries on goroh_hasab and kol_hasab.
            qry = qry & " SELECT        salmali, code_g, code_k, code_m, 0 AS code_t, 0 AS code_t2,'0' as code_groh,'0' as  code_zirgroh, code_h as  code_hv, name_m as  name_hv,'' as name_zirgroh,'' as name_zirgroh,'' as name_groh,'' as name_t2,'' as name_t,name_m as name_m ,(select name_g from goroh_hasab where moein_hasab.salmali=salmali and moein_hasab.code_dy=code_dy and moein_hasab.code_da=code_da and moein_hasab.code_g=code_g   ) as name_g,(select name_k from kol_hasab where moein_hasab.salmali=salmali and moein_hasab.code_dy=code_dy and moein_hasab.code_da=code_da and moein_hasab.code_g=code_g   and moein_hasab.code_k=code_k  ) as name_k  "
            qry = qry & " FROM            moein_hasab"
            qry = qry & " WHERE        (code_m NOT IN"
            qry = qry & "                             (SELECT        code_m"
            qry = qry & "                            FROM            tafsili_hasab"
            qry = qry & "                           WHERE        (code_g = moein_hasab.code_g) AND (code_k = moein_hasab.code_k) AND (code_a = moein_hasab.code_a) AND (code_b = moein_hasab.code_b) AND (code_sh = moein_hasab.code_sh) "
            qry = qry & "                                                     AND (code_da = moein_hasab.code_da) AND (code_dy = moein_hasab.code_dy) AND (salmali = moein_hasab.salmali))) AND (g_fahal <> 1)  and  code_m>'0' and  salmali=" & set_data.id_salmali & "    and code_g<>8 and   code_g<>7  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & shart_code_g
            qry = qry & " UNION"
            ' The tafsili part takes its own name as name_hv and looks up name_m from moein_hasab
            ' using the same salmali, code_dy, code_da, code_g, code_k and code_m.
            qry = qry & " SELECT        salmali, code_g, code_k, code_m,  code_t, 0 AS code_t2,'0' as code_groh,'0' as  code_zirgroh, code_h as  code_hv, name_t as  name_hv,'' as name_zirgroh,'' as name_zirgroh,'' as name_groh,'' as name_t2,name_t as name_t,(select name_m from moein_hasab where tafsili_hasab_1.salmali=salmali and tafsili_hasab_1.code_dy=code_dy and tafsili_hasab_1.code_da=code_da and tafsili_hasab_1.code_g=code_g   and tafsili_hasab_1.code_k=code_k   and tafsili_hasab_1.code_m=code_m  ) as name_m ,(select name_g from goroh_hasab where tafsili_hasab_1.salmali=salmali and tafsili_hasab_1.code_dy=code_dy and tafsili_hasab_1.code_da=code_da and tafsili_hasab_1.code_g=code_g   ) as name_g,(select name_k from kol_hasab where tafsili_hasab_1.salmali=salmali and tafsili_hasab_1.code_dy=code_dy and tafsili_hasab_1.code_da=code_da and tafsili_hasab_1.code_g=code_g   and tafsili_hasab_1.code_k=code_k  ) as name_k  "
            qry = qry & " FROM            tafsili_hasab AS tafsili_hasab_1"
            qry = qry & " WHERE        (g_fahal <> 1) AND (code_t NOT IN"
            qry = qry & "                            (SELECT        code_t"
            qry = qry & "                          FROM            tafsili_hasab2"
            qry = qry & "                          WHERE        (code_g = tafsili_hasab_1.code_g) AND (code_k = tafsili_hasab_1.code_k) AND (code_m = tafsili_hasab_1.code_m) AND (code_a = tafsili_hasab_1.code_a) AND (code_b = tafsili_hasab_1.code_b) AND "
            qry = qry & "                                               (code_sh = tafsili_hasab_1.code_sh) AND (code_da = tafsili_hasab_1.code_da) AND (code_dy = tafsili_hasab_1.code_dy) AND (salmali = tafsili_hasab_1.salmali)))   and  code_m>'0' and  salmali=" & set_data.id_salmali & "    and code_g<>8 and   code_g<>7  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & shart_code_g
            qry = qry & " UNION"
            ' All tafsili_hasab2 rows with g_fahal <> 1 are included, because no deeper level is
            ' tested. The name_t and name_m values are looked up from the parent tables.
            qry = qry & " SELECT        salmali, code_g, code_k, code_m,  code_t,  code_t2,'0' as code_groh,'0' as  code_zirgroh, code_h as  code_hv, name_t2 as  name_hv,'' as name_zirgroh,'' as name_zirgroh,'' as name_groh,name_t2 as name_t2,(select name_t from tafsili_hasab where tafsili_hasab2_1.salmali=salmali and tafsili_hasab2_1.code_dy=code_dy and tafsili_hasab2_1.code_da=code_da and tafsili_hasab2_1.code_g=code_g   and tafsili_hasab2_1.code_k=code_k   and tafsili_hasab2_1.code_m=code_m    and tafsili_hasab2_1.code_t=code_t  ) as name_t,(select name_m from moein_hasab where tafsili_hasab2_1.salmali=salmali and tafsili_hasab2_1.code_dy=code_dy and tafsili_hasab2_1.code_da=code_da and tafsili_hasab2_1.code_g=code_g   and tafsili_hasab2_1.code_k=code_k   and tafsili_hasab2_1.code_m=code_m  ) as name_m ,(select name_g from goroh_hasab where tafsili_hasab2_1.salmali=salmali and tafsili_hasab2_1.code_dy=code_dy and tafsili_hasab2_1.code_da=code_da and tafsili_hasab2_1.code_g=code_g   ) as name_g,(select name_k from kol_hasab where tafsili_hasab2_1.salmali=salmali and tafsili_hasab2_1.code_dy=code_dy and tafsili_hasab2_1.code_da=code_da and tafsili_hasab2_1.code_g=code_g   and tafsili_hasab2_1.code_k=code_k  ) as name_k  "
            qry = qry & " FROM            tafsili_hasab2 AS tafsili_hasab2_1"
            qry = qry & "  WHERE        (g_fahal <> 1)   and  code_m>'0' and  salmali=" & set_data.id_salmali & "    and code_g<>8 and   code_g<>7  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & shart_code_g
            qry = qry & " UNION"
            ' Linked rows build code_hv by joining the trimmed code_h with code_v. For example,
            ' code_h "1101 " and code_v "05" give "110105". name_hv comes from zirgroh_vabaste,
            ' matched on the code_groh, code_zirgroh and code_m1 to code_m3 values.
            qry = qry & " SELECT        salmali, code_g, code_k, code_m,  code_t,  code_t2,code_groh as code_groh,code_zirgroh as  code_zirgroh, rtrim(code_h) + code_v  as  code_hv, (SELECT name_m FROM  zirgroh_vabaste WHERE code_dy =a.code_dy  AND salmali=a.salmali AND a.code_groh=code_groh AND a.code_zirgroh=code_m  AND a.code_m1=code_m1 AND a.code_m2=code_m2  AND a.code_m3=code_m3) as  name_hv,'' as name_zirgroh,'' as name_zirgroh,'' as name_groh,'' as name_t2,(select name_t from tafsili_hasab where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g   and a.code_k=code_k   and a.code_m=code_m    and a.code_t=code_t  ) as name_t,(select name_m from moein_hasab where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g   and a.code_k=code_k   and a.code_m=code_m  ) as name_m ,(select name_g from goroh_hasab where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g   ) as name_g,(select name_k from kol_hasab where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g   and a.code_k=code_k  ) as name_k  "
            qry = qry & "FROM            ertabat_zirgroh_vabaste AS a"
            ' This ORDER BY closes the last SELECT and sorts the whole UNION. UNION also drops
            ' rows that are identical across parts.
            qry = qry & " WHERE        (ertabat = '1') and  salmali=" & set_data.id_salmali & "    and code_g<>8 and   code_g<>7  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & shart_code_g & "   order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh  "
            dtab = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
        Else
            ' Otherwise the serch_hasab_vabaste view is used, keeping rows that are subgroup rows
            ' (code_zirgroh > '0') or have no group ('0' or null), along with the s fragments and
            ' shart_code_g.
            dtab = objDbfunctions.FunQry("select * from serch_hasab_vabaste where  code_m>'0' and (code_zirgroh>'0' or code_groh='0' or code_groh is null) and  salmali=" & set_data.id_salmali & "  " & s1 & s2 & s5 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & shart_code_g & "  order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh ", ClsFunction.DataType.DataTable)
        End If

        ' Stale filter text is cleared before rebinding so it does not hide rows of the new
        ' result. The try block ignores a grid with fewer filter cells.
        DataGridView3.RootTable.FilterCondition = Nothing
        Try
            DataGridView3.FilterRow.Cells(0).Value = ""
            DataGridView3.FilterRow.Cells(1).Value = ""
            DataGridView3.FilterRow.Cells(2).Value = ""
            DataGridView3.FilterRow.Cells(3).Value = ""
            DataGridView3.FilterRow.Cells(4).Value = ""
            DataGridView3.FilterRow.Cells(5).Value = ""
            DataGridView3.FilterRow.Cells(6).Value = ""
            DataGridView3.FilterRow.Cells(7).Value = ""
            DataGridView3.FilterRow.Cells(8).Value = ""
            DataGridView3.FilterRow.Cells(9).Value = ""
            DataGridView3.FilterRow.Cells(10).Value = ""
            DataGridView3.FilterRow.Cells(11).Value = ""
        Catch ex As Exception

        End Try
        ' If the old source cannot be detached, the method leaves without binding the new table.
        Try
            Me.DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        Me.DataGridView3.DataSource = dtab
        ' Columns are bound by index, so the GridEX root table needs 16 columns in this order.
        Me.DataGridView3.RootTable.Columns(0).DataMember = "code_hv"
        Me.DataGridView3.RootTable.Columns(1).DataMember = "name_hv"
        Me.DataGridView3.RootTable.Columns(2).DataMember = "code_zirgroh"
        Me.DataGridView3.RootTable.Columns(3).DataMember = "name_zirgroh"
        Me.DataGridView3.RootTable.Columns(4).DataMember = "code_groh"
        Me.DataGridView3.RootTable.Columns(5).DataMember = "name_groh"
        Me.DataGridView3.RootTable.Columns(6).DataMember = "code_t2"
        Me.DataGridView3.RootTable.Columns(7).DataMember = "name_t2"
        Me.DataGridView3.RootTable.Columns(8).DataMember = "code_t"
        Me.DataGridView3.RootTable.Columns(9).DataMember = "name_t"
        Me.DataGridView3.RootTable.Columns(10).DataMember = "code_m"
        Me.DataGridView3.RootTable.Columns(11).DataMember = "name_m"
        Me.DataGridView3.RootTable.Columns(12).DataMember = "code_k"
        Me.DataGridView3.RootTable.Columns(13).DataMember = "name_k"
        Me.DataGridView3.RootTable.Columns(14).DataMember = "code_g"
        Me.DataGridView3.RootTable.Columns(15).DataMember = "name_g"
        ' Focuses the grid and puts the current column on index 1, which is bound to name_hv.
        ' Failures here are ignored so the load still completes.
        Try
            DataGridView3.Focus()
            DataGridView3.Row = -2
            DataGridView3.CurrentColumn = DataGridView3.RootTable.Columns(1)
        Catch ex As Exception

        End Try
        ' Removing sort keys shows rows in the SQL ORDER BY order. Filters are cleared again after
        ' the focus change, this time for cells 0 to 9.
        DataGridView3.RootTable.SortKeys.Clear()
        DataGridView3.RootTable.FilterCondition = Nothing
        Try
            DataGridView3.FilterRow.Cells(0).Value = ""
            DataGridView3.FilterRow.Cells(1).Value = ""
            DataGridView3.FilterRow.Cells(2).Value = ""
            DataGridView3.FilterRow.Cells(3).Value = ""
            DataGridView3.FilterRow.Cells(4).Value = ""
            DataGridView3.FilterRow.Cells(5).Value = ""
            DataGridView3.FilterRow.Cells(6).Value = ""
            DataGridView3.FilterRow.Cells(7).Value = ""
            DataGridView3.FilterRow.Cells(8).Value = ""
            DataGridView3.FilterRow.Cells(9).Value = ""
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Clears only s1 and s2 before reloading DataGridView3. Any other fragment, such as s5, still
    ''' applies to the view query.
    ''' </summary>
    Private Sub reset2()
        s1 = ""
        s2 = ""

        Try
            Call db2_show()
        Catch ex As Exception
            ' Any exception from building or binding the list is shown to the user as a
            ' right-aligned error box with the exception text. It does not reach the caller.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
#End Region

End Class
