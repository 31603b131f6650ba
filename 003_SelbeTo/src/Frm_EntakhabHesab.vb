' Lets the user move account code rows between two lists by flipping their Sabt flag. GridEX1
' shows rows whose Sabt is '0' and GridEX2 shows rows whose Sabt is '1', both limited to the
' current id_salmali. ComboBox8 picks the depth, index 0 to 3, that GridEX1 lists. A setting row
' read from dehyarientekabMaxSath for IdDeh, and index 6 on Frm_GozareshTajmi.ComboBox8, narrow or
' replace the queries. The select and clear actions write updates to the Coding table through
' objDbfunctions, then call DbShow1 and DbShow2 to reload both grids from the database. The
' form-level dt is reused by every method as scratch for its queries.
Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX.EditControls
Imports System.Data
Imports Janus.Windows.GridEX
''' <summary>
''' Reads Frm_GozareshTajmi.ComboBox8 through that form's default instance, so its selection must be
''' in place before this form loads or refreshes.
''' </summary>
Public Class Frm_EntakhabHesab
    ''' <summary>
    ''' Shared scratch table. Right after each setting query it holds the dehyarientekabMaxSath
    ''' result. After dbshow it refers to GridEX2's source, because DbShow2 assigns it last. Code
    ''' outside the form that reads dt sees whichever query ran most recently.
    ''' </summary>
    Public dt As New DataTable
    ''' <summary>
    ''' While True, the next SelectedIndexChanged skips its refresh and resets the flag. Shown also
    ''' resets it, so the guard lasts at most until the form is visible.
    ''' </summary>
    Private Loada As Boolean = False
    ''' <summary>
    ''' Closes the form without writing anything.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills GridEX1 with Sabt='0' rows for the depth picked in ComboBox8. Index 0 lists code_k
    ''' rows (code_m='0'), 1 lists code_m rows (code_t='0'), 2 lists code_t rows (code_t2='0') and 3
    ''' lists code_t2 rows. Shallower levels fill the deeper key columns with '0' literals. That way
    ''' every result, unions included, has the same seven columns, which the grid binds by position.
    ''' </summary>
    Private Sub DbShow1()
        Try
            ' If the grid will not drop its source, the refresh is abandoned and GridEX1 keeps its
            ' old rows.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Dim wherDa2 As String = ""
        Dim wherKol1 As String = ""
        Dim wherDa As String = ""
        Dim wherDa22 As String = ""
        Dim wherMoentaf As String = ""

        If Frm_GozareshTajmi.ComboBox8.SelectedIndex = 6 Then
        End If

        ' Reads the setting row for IdDeh. The count check that follows, and the repeat checks
        ' inside each level branch, rely on dt still holding this result. That holds because only
        ' index 0 replaces dt before those checks, and the level branches are mutually exclusive.
        dt = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where  code_dy<>'' and code_dy is not null and  Id='" & IdDeh & "' and code_dy<>'0'", ClsFunction.DataType.DataTable)

        ' Without exactly one setting row, no code_da/code_dy filter is used. Instead, groups 6
        ' and 7 are listed at the chosen depth while all other groups appear at code_k depth
        ' through the union prefix wherKol1. For example, at index 1 a group 2 account shows as
        ' its code_k row, and a group 6 account shows as its code_m rows.
        If dt.Rows.Count <> 1 Then
            wherKol1 = " select   DISTINCT  code_hk as code,name_k as name,code_g,code_k,'0' as code_m,'0' as code_t,'0' as code_t2  from serch_hasab where Sabt='0' and code_k>'0'  and code_m='0' and (code_g<>'6' and code_g<>'7')  and Salmali='" & id_salmali & "' union "
            ' At depth 3, group 7 with code_k 3 is listed at code_t depth through this union part.
            ' wherDa2 removes that same pair from the code_t2 part so it does not appear twice.
            wherDa = "   select DISTINCT  code_ht as code ,name_t as name,code_g,code_k, code_m, code_t,'0' as code_t2 from serch_hasab where Sabt='0' and code_t>'0'  and code_t2='0' and (code_g='7' and code_k=3)   and (Salmali='" & id_salmali & "' )  union "
            ' Confines the main, deeper-level part of the query to groups 6 and 7, complementing
            ' wherKol1, which covers every other group.
            wherMoentaf = " and (code_g='6' or code_g='7')  "
            wherDa2 = "   and (code_g<>'7' or (code_g='7' and code_k<>3) )   "
        Else
            ' With exactly one setting row, only rows matching its code_da and code_dy, or rows
            ' whose code_dy is '00', are listed, and every group appears at the chosen depth. The
            ' values pass through SqlText so a quote inside them stays within the literal.
            wherDa22 = "  and ((code_da='" & SqlText(Trim(dt.Rows(0)("code_da").ToString)) & "'  and code_dy='" & SqlText(Trim(dt.Rows(0)("code_dy").ToString)) & "'  )  or code_dy='00'  )"
        End If

        ' wherMoentaf is not applied at this depth, so without a setting row every group is listed
        ' at code_k depth.
        If ComboBox8.SelectedIndex = 0 Then
            dt = objDbfunctions.FunQry("select DISTINCT  code_hk as code,name_k as name,code_g,code_k,'0' as code_m,'0' as code_t,'0' as code_t2  from serch_hasab where Sabt='0' and code_k>'0'  and code_m='0'" & wherDa22 & "  and (Salmali='" & id_salmali & "' ) order by code_g,code_k  ", ClsFunction.DataType.DataTable)
        End If

        If ComboBox8.SelectedIndex = 1 Then
            ' Prepends the code_k rows of the other groups. The single ORDER BY at the end sorts
            ' the whole union.
            If dt.Rows.Count <> 1 Then
                dt = objDbfunctions.FunQry(wherKol1 & "   select DISTINCT  code_hm as code,name_m as name,code_g,code_k, code_m,'0' as code_t,'0' as code_t2 from serch_hasab where Sabt='0' and code_m>'0'  and code_t='0'" & wherDa22 & "  " & wherMoentaf & " and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("   select DISTINCT  code_hm as code,name_m as name,code_g,code_k, code_m,'0' as code_t,'0' as code_t2 from serch_hasab where Sabt='0' and code_m>'0'  and code_t='0'" & wherDa22 & "  " & wherMoentaf & " and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m  ", ClsFunction.DataType.DataTable)
            End If
        End If

        If ComboBox8.SelectedIndex = 2 Then
            If dt.Rows.Count <> 1 Then
                dt = objDbfunctions.FunQry(wherKol1 & "  select DISTINCT  code_ht as code ,name_t as name,code_g,code_k, code_m, code_t,'0' as code_t2 from serch_hasab where Sabt='0' and code_t>'0'  and code_t2='0'   " & wherDa22 & "  " & wherMoentaf & "  and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m,code_t  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("  select DISTINCT  code_ht as code ,name_t as name,code_g,code_k, code_m, code_t,'0' as code_t2 from serch_hasab where Sabt='0' and code_t>'0'  and code_t2='0'   " & wherDa22 & "  " & wherMoentaf & "  and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m,code_t  ", ClsFunction.DataType.DataTable)
            End If
        End If

        ' Skipped when the report form is in mode 6, because the Coding query below supplies the
        ' rows for that mode.
        If (ComboBox8.SelectedIndex = 3) And (Frm_GozareshTajmi.ComboBox8.SelectedIndex <> 6) Then
            If dt.Rows.Count <> 1 Then
                dt = objDbfunctions.FunQry(wherKol1 & wherDa & "  select DISTINCT  code_h_t2 as code,name_t2 as name ,code_g,code_k, code_m, code_t, code_t2  from serch_hasab where Sabt='0' and code_t2>'0'" & wherDa22 & "  " & wherDa2 & "     " & wherMoentaf & "  and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m,code_t,code_t2  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("  select DISTINCT  code_h_t2 as code,name_t2 as name ,code_g,code_k, code_m, code_t, code_t2  from serch_hasab where Sabt='0' and code_t2>'0'" & wherDa22 & "  " & wherDa2 & "     " & wherMoentaf & "  and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m,code_t,code_t2  ", ClsFunction.DataType.DataTable)
            End If
        End If

        ' Mode 6 reads the Coding table directly and ignores both ComboBox8 and the setting row.
        ' It lists code_t2 rows for group 6, or for group 7 except code_k 3, plus code_t rows for
        ' group 7 with code_k 3. Load fixes ComboBox8 at 3 in this mode.
        If Frm_GozareshTajmi.ComboBox8.SelectedIndex = 6 Then
            Dim sql As String
            sql = "  select DISTINCT  CodeH  as code,Name  as name ,CodeG as code_g,Codek as code_k,Codem as  code_m,Codet1 as  code_t,Codet2 as code_t2  from Coding where Sabt='0' and codet2>'0' and ((codeg=7 and codek<>3) or codeg=6) and (Salmali='" & id_salmali & "' )   "
            sql = sql & " union  select DISTINCT  CodeH  as code,Name  as name ,CodeG as code_g,Codek as code_k,Codem as  code_m,Codet1 as  code_t,Codet2 as code_t2  from Coding where Sabt='0' and codet2='0' and  Codet1>'0'  and codeg=7 and codek=3  and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m,code_t,code_t2 "
            dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        End If

        GridEX1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEX1.DataSource = dt
        ' Columns are bound by position. ButtonX5 and EntakhabHameHesab read Cells(2) to Cells(6)
        ' as code_g to code_t2, so this order must stay as it is.
        GridEX1.RootTable.Columns(0).DataMember = "code"
        GridEX1.RootTable.Columns(1).DataMember = "name"
        GridEX1.RootTable.Columns(2).DataMember = "code_g"
        GridEX1.RootTable.Columns(3).DataMember = "code_k"
        GridEX1.RootTable.Columns(4).DataMember = "code_m"
        GridEX1.RootTable.Columns(5).DataMember = "code_t"
        GridEX1.RootTable.Columns(6).DataMember = "code_t2"

        Try
            ' Moves the grid's current position. Any error from doing so is ignored, and the grid
            ' stays loaded.
            GridEX1.Row = -3
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills GridEX2 with every Sabt='1' row of the year at all four depths in one union. It
    ''' ignores ComboBox8 and the setting row, so ancestor rows marked by the select actions appear
    ''' beside their children.
    ''' </summary>
    Private Sub DbShow2()
        Try
            GridEX2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        GridEX2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Dim sql As String = ""
        If Frm_GozareshTajmi.ComboBox8.SelectedIndex <> 6 Then

            sql = "select DISTINCT  code_hk as code,name_k as name,code_g,code_k,'0' as code_m,'0' as code_t,'0' as code_t2  from serch_hasab where Sabt='1' and code_k>'0'  and code_m='0' and (Salmali='" & id_salmali & "' )   "
            sql = sql & " union select DISTINCT  code_hm as code,name_m as name,code_g,code_k, code_m,'0' as code_t,'0' as code_t2 from serch_hasab where Sabt='1' and code_m>'0'   and code_t='0' and (Salmali='" & id_salmali & "' )     "
            sql = sql & "  union select DISTINCT  code_ht as code ,name_t as name,code_g,code_k, code_m, code_t,'0' as code_t2 from serch_hasab where Sabt='1' and code_t>'0'   and code_t2='0'  and (Salmali='" & id_salmali & "' )    "
            sql = sql & " union select DISTINCT  code_h_t2 as code,name_t2 as name,code_g,code_k, code_m, code_t, code_t2  from serch_hasab where Sabt='1' and code_t2>'0'     and (Salmali='" & id_salmali & "'  )    order by code_g,code_k,code_m,code_t,code_t2  "
        Else
            ' Mode 6 uses the same two Coding queries as DbShow1, but with Sabt='1'.
            sql = "  select DISTINCT  CodeH  as code,Name  as name ,CodeG as code_g,Codek as code_k,Codem as  code_m,Codet1 as  code_t,Codet2 as code_t2  from Coding where Sabt='1' and codet2>'0' and ((codeg=7 and codek<>3) or codeg=6) and (Salmali='" & id_salmali & "' )   "
            sql = sql & " union  select DISTINCT  CodeH  as code,Name  as name ,CodeG as code_g,Codek as code_k,Codem as  code_m,Codet1 as  code_t,Codet2 as code_t2  from Coding where Sabt='1' and codet2='0' and  Codet1>'0'  and codeg=7 and codek=3  and (Salmali='" & id_salmali & "' )  order by code_g,code_k,code_m,code_t,code_t2 "

        End If

        ' dt is left pointing at this table, which is what dbshow leaves in the public field.
        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        GridEX2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEX2.DataSource = dt
        ' ButtonX3 reads Cells(2) to Cells(6) of this grid as code_g to code_t2, so the positional
        ' binding must match DbShow1's.
        GridEX2.RootTable.Columns(0).DataMember = "code"
        GridEX2.RootTable.Columns(1).DataMember = "name"
        GridEX2.RootTable.Columns(2).DataMember = "code_g"
        GridEX2.RootTable.Columns(3).DataMember = "code_k"
        GridEX2.RootTable.Columns(4).DataMember = "code_m"
        GridEX2.RootTable.Columns(5).DataMember = "code_t"
        GridEX2.RootTable.Columns(6).DataMember = "code_t2"

        Try
            GridEX2.Row = -3
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_EntakhabHesab_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Chooses ComboBox8's starting level. In report mode 6 it is fixed at 3 and disabled to match
    ''' the Coding queries used there. Otherwise it starts at 0 and the user can change it.
    ''' </summary>
    Private Sub Frm_EntakhabHesab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Frm_GozareshTajmi.ComboBox8.SelectedIndex = 6 Then
            ComboBox8.SelectedIndex = 3
            ComboBox8.Enabled = False
        Else
            ComboBox8.SelectedIndex = 0
            ComboBox8.Enabled = True
        End If

        ' Set after the index is chosen, so the guard affects only change events raised from here
        ' until Shown resets it.
        Loada = True
        dbshow()
    End Sub

    ''' <summary>
    ''' Resets the guard so that any ComboBox8 change made once the form is visible refreshes the
    ''' grids.
    ''' </summary>
    Private Sub Frm_EntakhabGozaresh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Loada = False
    End Sub

    ''' <summary>
    ''' Marks the current GridEX1 row as selected (Sabt='1') in Coding, together with its ancestors
    ''' above ComboBox8's depth, then reloads both grids. Any exception in the check or the first
    ''' update, including having no current row, ends in the not-selected error message.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click

        Try
            ' VB's Or evaluates both sides. If CurrentRow is Nothing, the exception goes to the
            ' outer Catch, which shows the same message.
            If Not GridEX1.CurrentRow.Selected Or GridEX1.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim wherDa22 As String = ""
            ' The setting row is read again because Coding names the filter columns CodeDa and
            ' CodeDy. Without exactly one setting row the filter is blank.
            dt = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where  code_dy<>'' and code_dy is not null and  Id='" & IdDeh & "' and code_dy<>'0'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count <> 1 Then
                wherDa22 = "  "
            Else
                wherDa22 = "  and ((CodeDa='" & SqlText(Trim(dt.Rows(0)("code_da").ToString)) & "'  and CodeDy='" & SqlText(Trim(dt.Rows(0)("code_dy").ToString)) & "'  )  or CodeDy='00'  )"
            End If

            ' Updates the row whose five codes equal the grid row's cells. Rows with CodeDy '00'
            ' match whatever their Salmali is. For a code_k-level row the deeper cells hold '0',
            ' so the match is on CodeM, CodeT1 and CodeT2 all being '0'.
            objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='" & SqlText((GridEX1.CurrentRow.Cells(5).Value).ToString.Trim) & "' and CodeT2='" & SqlText((GridEX1.CurrentRow.Cells(6).Value).ToString.Trim) & "'  " & wherDa22 & "   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )  ", ClsFunction.DataType.DataTable)


            ' Ancestor updates: each one sets the next deeper code to '0' to reach a parent row.
            ' At index 3, for codes 1,2,3,4,5, the rows (1,2,M='0'), (1,2,3,T1='0') and
            ' (1,2,3,4,T2='0') are also marked. Failures here are swallowed so the reload still
            ' runs.
            Try
                If ComboBox8.SelectedIndex = 1 Then
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='0'   " & wherDa22 & "  and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )  ", ClsFunction.DataType.DataTable)
                End If
                If ComboBox8.SelectedIndex = 2 Then
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='0'   " & wherDa22 & "  and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )     ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='0'  " & wherDa22 & "   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )  ", ClsFunction.DataType.DataTable)
                End If
                If ComboBox8.SelectedIndex = 3 Then
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  " & wherDa22 & "  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='0'      and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  " & wherDa22 & "  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='0'   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.CurrentRow.Cells(2).Value).ToString.Trim) & "'  " & wherDa22 & "  and CodeK='" & SqlText((GridEX1.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='" & SqlText((GridEX1.CurrentRow.Cells(5).Value).ToString.Trim) & "' and CodeT2='0'     and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )  ", ClsFunction.DataType.DataTable)
                End If

            Catch ex As Exception
            End Try
            ' The reload shows what was written. Errors while reloading are ignored.
            Try
                Call DbShow1()
                Call DbShow2()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Public counterpart of ButtonX5 that covers every row currently in GridEX1. Each row, and its
    ''' ancestors for the ComboBox8 depth, is set to Sabt='1'. Each update block sits in its own
    ''' Try, so one failing row does not stop the rest. Nothing happens when GridEX1 is empty.
    ''' </summary>
    Public Sub EntakhabHameHesab()
        Dim wherDa22 As String = ""
        If GridEX1.RowCount > 0 Then
            ' Same setting-row filter as ButtonX5, computed once before the loop.
            dt = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where  code_dy<>'' and code_dy is not null and  Id='" & IdDeh & "' and code_dy<>'0'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count <> 1 Then
                wherDa22 = "  "
            Else
                wherDa22 = "  and ((CodeDa='" & SqlText(Trim(dt.Rows(0)("code_da").ToString)) & "'  and CodeDy='" & SqlText(Trim(dt.Rows(0)("code_dy").ToString)) & "'  )  or CodeDy='00'  )"
            End If

            ' Rows are read by index while updating. The grid is reloaded only after the loop, so
            ' the indices stay valid for the whole pass.
            For i = 0 To GridEX1.RowCount - 1
                Try
                    objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.GetRow(i).Cells(4).Value).ToString.Trim) & "' and CodeT1='" & SqlText((GridEX1.GetRow(i).Cells(5).Value).ToString.Trim) & "' and CodeT2='" & SqlText((GridEX1.GetRow(i).Cells(6).Value).ToString.Trim) & "'   " & wherDa22 & "  and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                End Try
                ' Ancestor updates for the chosen depth, the same in shape as ButtonX5's.
                Try
                    If ComboBox8.SelectedIndex = 1 Then
                        objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='0'  " & wherDa22 & "  and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )      ", ClsFunction.DataType.DataTable)
                    End If
                    If ComboBox8.SelectedIndex = 2 Then
                        objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='0'   " & wherDa22 & "   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )      ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.GetRow(i).Cells(4).Value).ToString.Trim) & "' and CodeT1='0'   " & wherDa22 & "  and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                    End If
                    If ComboBox8.SelectedIndex = 3 Then
                        objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='0'   " & wherDa22 & "   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.GetRow(i).Cells(4).Value).ToString.Trim) & "' and CodeT1='0'  " & wherDa22 & "   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("update Coding set Sabt='1' where CodeG='" & SqlText((GridEX1.GetRow(i).Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX1.GetRow(i).Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX1.GetRow(i).Cells(4).Value).ToString.Trim) & "' and CodeT1='" & SqlText((GridEX1.GetRow(i).Cells(5).Value).ToString.Trim) & "' and CodeT2='0'    " & wherDa22 & "  and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )     ", ClsFunction.DataType.DataTable)
                    End If

                Catch ex As Exception
                End Try
            Next
            Try
                Call DbShow1()
                Call DbShow2()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets SplashScreen.noe to 4, then shows SplashScreen modally. This handler returns once that
    ''' dialog closes.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click

        SplashScreen.noe = 4
        SplashScreen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reverse of ButtonX5 for the current GridEX2 row: sets Sabt='0' on the row and on its
    ''' ancestors for the ComboBox8 depth. Unlike the select path, no CodeDa/CodeDy filter is added,
    ''' so every matching row of the year, or with CodeDy '00', is cleared.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            If Not GridEX2.CurrentRow.Selected Or GridEX2.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX2.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='" & SqlText((GridEX2.CurrentRow.Cells(5).Value).ToString.Trim) & "' and CodeT2='" & SqlText((GridEX2.CurrentRow.Cells(6).Value).ToString.Trim) & "'   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )      ", ClsFunction.DataType.DataTable)
            Try

                ' At index 2, for a row with codes 1,2,3,4, the rows (1,2,M='0') and
                ' (1,2,3,T1='0') are cleared too.
                If ComboBox8.SelectedIndex = 1 Then
                    objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='0'     and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )     ", ClsFunction.DataType.DataTable)
                End If
                If ComboBox8.SelectedIndex = 2 Then
                    objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='0'      and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX2.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='0'   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                End If
                If ComboBox8.SelectedIndex = 3 Then
                    objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='0'     and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )     ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX2.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='0'   and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )    ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='0' where CodeG='" & SqlText((GridEX2.CurrentRow.Cells(2).Value).ToString.Trim) & "'  and CodeK='" & SqlText((GridEX2.CurrentRow.Cells(3).Value).ToString.Trim) & "' and CodeM='" & SqlText((GridEX2.CurrentRow.Cells(4).Value).ToString.Trim) & "' and CodeT1='" & SqlText((GridEX2.CurrentRow.Cells(5).Value).ToString.Trim) & "' and CodeT2='0'    and ( Salmali='" & id_salmali & "'  or  CodeDy='00' )     ", ClsFunction.DataType.DataTable)
                End If
            Catch ex As Exception
            End Try
            Try
                Call DbShow1()
                Call DbShow2()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        End Sub

    ''' <summary>
    ''' Clears Sabt on every Coding row of the year and on every row with CodeDy '00', with no code
    ''' filter, then reloads. It does nothing when GridEX2 is already empty.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If GridEX2.RowCount > 0 Then
            objDbfunctions.FunQry("update Coding set Sabt='0'   where  (Salmali='" & id_salmali & "'  or  CodeDy='00' )   ", ClsFunction.DataType.DataTable)
            Call DbShow1()
            Call DbShow2()
        End If

    
    End Sub
    ''' <summary>
    ''' Escape closes the form. The form receives keys pressed in child controls only when its
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub Frm_EntakhabGozaresh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Reloads both grids when the level changes, except once while Loada is set. That skipped
    ''' event also resets the flag.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        If Loada = False Then
            Call DbShow1()
            Call DbShow2()
        Else
            Loada = False
        End If
    End Sub

    ''' <summary>
    ''' Public refresh of both grids. DbShow2 runs last, so dt ends up holding GridEX2's table.
    ''' </summary>
    Public Sub dbshow()
        Call DbShow1()
        Call DbShow2()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal: A'B becomes A''B.
    ''' Passing Nothing throws, because Replace is called on it.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function
End Class
