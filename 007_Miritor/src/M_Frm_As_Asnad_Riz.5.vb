' Loads one month's debit and credit totals for the value in t1 and shows them in DataGridView1,
' or in DataGridView2 when testsabtk is True. The rows come from one of two sources. If saved
' sanad1/sanad2 lines carry the matching noe_atf tag, those lines are shown; otherwise the
' not-yet-posted rows of p_M_MamoriyatSandHogog are shown. Both sources go through the same
' per-row lookup, which builds a display code and name from code_hasab and, when code_v1 is
' positive, from code_hasabvabaste. Afterwards the totals, the toolstrip buttons and whether t4
' and t6 can be edited are set from whether t5 holds a saved code_s. The form's code_a, code_sh,
' code_b, code_da, code_dy and id_salmali values must be set beforehand.
Partial Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When testsabtk is True, the method works silently: it shows no messages, fills only
    ''' DataGridView2 and only from computed rows, and returns before the totals and button states
    ''' are touched.
    ''' </summary>
    Public Sub db_showmamoriyat()
        Try
            ' Nothing runs until lode_aval is True, so calls made while the form is still loading
            ' do nothing.
            If lode_aval = False Then Exit Sub


            Dim Temptable As New DataTable
            ' The button stays disabled until the end of the method decides that no saved entry
            ' exists. Any early exit leaves it off.
            ToolStripButton10.Enabled = False
            ' Clearing the grids is wrapped so that a grid that refuses Rows.Clear cannot stop the
            ' reload.
            Try : DataGridView1.Rows.Clear() : Catch ex As Exception : End Try
            Try : DataGridView2.Rows.Clear() : Catch ex As Exception : End Try
            DataGridView2.AutoGenerateColumns = False

            t7.Clear() : t8.Clear() : t9.Clear()
            If lode_aval = False Then Exit Sub

            Dim td As New DataTable
            ' The query sums MabBad and MabBas per account key for rows where SandM is '0' or
            ' null. The date filter is a string comparison: with c2.SelectedIndex 2, DateB must be
            ' no greater than t3.Text & "/" & set_mah(3) & "/31". code_h1 starts empty and is
            ' filled in the loop below.
            td = objDbfunctions.FunQry("SELECT  '' as code_h1 , sum( MabBad) as bad , sum (MabBas) as bas, code_g, code_k, code_m, code_t, code_t2, code_v1, code_v2, Noe, code_hv" & _
                                       " as code_h, name_hv as name_h,code_m1,code_m2,code_m3 " & _
                                       " FROM            p_M_MamoriyatSandHogog where  code_a='" & code_a & "' " & _
                                       " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & _
                                       "'  and code_estekhdam='" & Val(t1.Text) & "' and  DateB<='" & t3.Text.Replace("'", "''") & "/" & ClsFunction.set_mah(c2.SelectedIndex + 1) & _
                                       "/31' and  (SandM='0' or SandM is null) " & _
                                       " group by Noe,code_g, code_k, code_m, code_t, code_t2, code_v1, code_v2,  code_hv , name_hv,code_m1,code_m2,code_m3 ", _
                                    ClsFunction.DataType.DataTable)

            If td.Rows.Count > 0 Then
                Dim code_h, name_h As String
                For ii As Integer = 0 To td.Rows.Count - 1
                    code_h = ""
                    name_h = ""
                    Try
                        ' The main code and name are read from code_hasab by the five keys code_g
                        ' to code_t2 within the current salmali and form keys. Val turns an empty
                        ' or non-numeric key into 0.
                        code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(td.Rows(ii).Item("code_g").ToString) & _
                               "' and code_k='" & Val(td.Rows(ii).Item("code_k").ToString) & _
                               "' and code_m='" & Val(td.Rows(ii).Item("code_m").ToString) & "' and code_t='" & _
                               Val(td.Rows(ii).Item("code_t").ToString) & "' and code_t2='" & _
                               Val(td.Rows(ii).Item("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                            ClsFunction.DataType.string).ToString.Trim
                        name_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(td.Rows(ii).Item("code_g").ToString) & _
                       "' and code_k='" & Val(td.Rows(ii).Item("code_k").ToString) & _
                       "' and code_m='" & Val(td.Rows(ii).Item("code_m").ToString) & "' and code_t='" & _
                       Val(td.Rows(ii).Item("code_t").ToString) & "' and code_t2='" & _
                       Val(td.Rows(ii).Item("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                    ClsFunction.DataType.string).ToString.Trim
                        ' Holds the main account code alone, before the linked-account code is
                        ' appended to code_h. The grid's code column is filled from this.
                        td.Rows(ii).Item("code_h1") = code_h
                        ' A linked code is added only when code_v1 is positive. For example, main
                        ' code "A" plus linked code "B" gives code_h "AB", and the names are
                        ' joined as "name - linked name".
                        If Val(td.Rows(ii).Item("code_v1").ToString) > 0 Then
                            ' The linked part is found in code_hasabvabaste by code_v1 as
                            ' code_groh, code_v2 as code_m, and code_m1 to code_m3.
                            code_h = code_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(td.Rows(ii).Item("code_v1").ToString) & _
                               "' and code_m='" & Val(td.Rows(ii).Item("code_v2").ToString) & "' and code_m1='" & _
                               Val(td.Rows(ii).Item("code_m1").ToString) & "' and code_m2='" & _
                               Val(td.Rows(ii).Item("code_m2").ToString) & "' and code_m3='" & _
                               Val(td.Rows(ii).Item("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                            ClsFunction.DataType.string)
                            name_h = name_h & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(td.Rows(ii).Item("code_v1").ToString) & _
                               "' and code_m='" & Val(td.Rows(ii).Item("code_v2").ToString) & "' and code_m1='" & _
                               Val(td.Rows(ii).Item("code_m1").ToString) & "' and code_m2='" & _
                               Val(td.Rows(ii).Item("code_m2").ToString) & "' and code_m3='" & _
                               Val(td.Rows(ii).Item("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                            ClsFunction.DataType.string)
                        End If
                    Catch ex As Exception
                        Throw
                    End Try
                    ' A failed lookup is passed on and ends the method.
                    td.Rows(ii).Item("code_h") = code_h
                    ' name_h now holds either the main name alone or "main - linked", and it is
                    ' the name shown in the grid.
                    td.Rows(ii).Item("name_h") = name_h
                Next
            End If
            Dim ts As New DataTable

            ' ts collects rows already marked with SandM '1'. It is used only to choose which
            ' message to show when nothing else is found.
            ts = objDbfunctions.FunQry("SELECT   code_g  FROM            p_M_MamoriyatSandHogog where  code_a='" & code_a & "' " & _
                                       " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & _
                                       "'  and code_estekhdam='" & Val(t1.Text) & "' and  DateB<='" & t3.Text.Replace("'", "''") & "/" & ClsFunction.set_mah(c2.SelectedIndex + 1) & _
                                       "/31' and  (SandM='1')   ", _
                                    ClsFunction.DataType.DataTable)
            ' noe_atf ties a saved entry to this month and t1. It is built as "shrMat_" & t3 & "_"
            ' & month & "_" & t1, the same way it must be built wherever such an entry is written,
            ' or the lookup below finds nothing.
            noe_atf = Trim("shrMat_" & Trim(t3.Text) & "_" & DateFunction.set_mah(CStr(c2.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text))
            Dim d As New DataTable
            ' The lines of a saved entry are read in sanad2.r order. code_hv and name_hv start as
            ' empty text so the loop can fill them, and the grouping columns are aliased as
            ' code_v1 and code_v2 so both sources share one lookup.
            d = objDbfunctions.FunQry("SELECT         sanad1.code_s, sanad1.date_s, sanad2.sharh_articl, '' AS code_hv, '' AS name_hv, sanad2.mab_bad AS bad, sanad2.mab_bas AS bas, sanad2.code_g," & _
                         " sanad2.code_k, sanad2.code_m,  sanad2.code_t, sanad2.code_t2, sanad2.code_goroh AS code_v1, sanad2.code_zirgoroh AS code_v2, sanad2.code_h, sanad2.code_m1, sanad2.code_m2, sanad2.code_m3 " & _
                         " FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND " & _
                         "  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy where sanad2.noe_atf='" & noe_atf.Replace("'", "''") & "' and  sanad1.salmali='" & id_salmali & "'  and sanad1.code_a='" & code_a & "'  and sanad1.code_sh='" & code_sh & "' and sanad1.code_b='" & code_b & "' and sanad1.code_da='" & code_da & "' and sanad1.code_dy='" & code_dy & "'  order by sanad2.r ", _
                                     ClsFunction.DataType.DataTable)

            If d.Rows.Count > 0 Then
                Dim code_h, name_h As String
                For ii As Integer = 0 To d.Rows.Count - 1
                    code_h = ""
                    name_h = ""
                    Try
                        code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(d.Rows(ii).Item("code_g").ToString) & _
                               "' and code_k='" & Val(d.Rows(ii).Item("code_k").ToString) & _
                               "' and code_m='" & Val(d.Rows(ii).Item("code_m").ToString) & "' and code_t='" & _
                               Val(d.Rows(ii).Item("code_t").ToString) & "' and code_t2='" & _
                               Val(d.Rows(ii).Item("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                            ClsFunction.DataType.string).ToString.Trim
                        name_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(d.Rows(ii).Item("code_g").ToString) & _
                       "' and code_k='" & Val(d.Rows(ii).Item("code_k").ToString) & _
                       "' and code_m='" & Val(d.Rows(ii).Item("code_m").ToString) & "' and code_t='" & _
                       Val(d.Rows(ii).Item("code_t").ToString) & "' and code_t2='" & _
                       Val(d.Rows(ii).Item("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                    ClsFunction.DataType.string).ToString.Trim
                        ' The main code overwrites d's own code_h before the linked part is
                        ' appended. The grid's code column therefore gets the main code alone, the
                        ' same role code_h1 plays for td.
                        d.Rows(ii).Item("code_h") = code_h
                        If Val(d.Rows(ii).Item("code_v1").ToString) > 0 Then
                            code_h = code_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(d.Rows(ii).Item("code_v1").ToString) & _
                               "' and code_m='" & Val(d.Rows(ii).Item("code_v2").ToString) & "' and code_m1='" & _
                               Val(d.Rows(ii).Item("code_m1").ToString) & "' and code_m2='" & _
                               Val(d.Rows(ii).Item("code_m2").ToString) & "' and code_m3='" & _
                               Val(d.Rows(ii).Item("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                            ClsFunction.DataType.string)
                            name_h = name_h & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(d.Rows(ii).Item("code_v1").ToString) & _
                               "' and code_m='" & Val(d.Rows(ii).Item("code_v2").ToString) & "' and code_m1='" & _
                               Val(d.Rows(ii).Item("code_m1").ToString) & "' and code_m2='" & _
                               Val(d.Rows(ii).Item("code_m2").ToString) & "' and code_m3='" & _
                               Val(d.Rows(ii).Item("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                            ClsFunction.DataType.string)
                        End If
                    Catch ex As Exception
                        Throw
                    End Try
                    ' The combined code and name go into code_hv and name_hv, which are the first
                    ' two grid columns.
                    d.Rows(ii).Item("code_hv") = code_h
                    d.Rows(ii).Item("name_hv") = name_h
                Next
            End If
            ' Nothing to show from either source. ts then tells apart "nothing computed for this
            ' month" from "the computed rows are already marked SandM 1", and the matching error
            ' is shown.
            If td.Rows.Count < 1 And d.Rows.Count < 1 Then
                If ts.Rows.Count < 1 Then
                    If testsabtk = False Then Pmsgbox.ShowMessage(1, "برای ماه فوق ماموریت محاسبه نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    If testsabtk = False Then Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                t1.Focus()
                ' Returning here skips the button logic, so ToolStripButton10 stays disabled as
                ' set at the start.
                Exit Sub
            End If
            DataGridView1.AutoGenerateColumns = False
            ' A saved entry takes precedence over the computed rows even when both exist.
            If d.Rows.Count > 0 Then
                ' Items 0, 1 and 2 are code_s, date_s and sharh_articl of the first line,
                ' following the column order in the sanad query.
                t5.Text = Trim(d.Rows(0).Item(0).ToString)
                t4.Text = Trim(d.Rows(0).Item(1).ToString)
                t6.Text = Trim(d.Rows(0).Item(2).ToString)
                For ii As Integer = 0 To d.Rows.Count - 1
                    If testsabtk = False Then
                        ' The grid gets 15 values in a fixed column order: display code, name,
                        ' bad, bas, the five code_g to code_t2 keys, code_v1, code_v2, main code,
                        ' and code_m1 to code_m3. Both Rows.Add calls below must keep this order.
                        DataGridView1.Rows.Add(d.Rows(ii).Item("code_hv").ToString.Trim, d.Rows(ii).Item("name_hv").ToString.Trim, Val(d.Rows(ii).Item("bad").ToString.Trim), Val(d.Rows(ii).Item("bas").ToString.Trim), Val(d.Rows(ii).Item("code_g").ToString.Trim), Val(d.Rows(ii).Item("code_k").ToString.Trim), Val(d.Rows(ii).Item("code_m").ToString.Trim), Val(d.Rows(ii).Item("code_t").ToString.Trim), Val(d.Rows(ii).Item("code_t2").ToString.Trim), Val(d.Rows(ii).Item("code_v1").ToString.Trim), Val(d.Rows(ii).Item("code_v2").ToString.Trim), d.Rows(ii).Item("code_h").ToString.Trim, Val(d.Rows(ii).Item("code_m1").ToString.Trim), Val(d.Rows(ii).Item("code_m2").ToString.Trim), Val(d.Rows(ii).Item("code_m3").ToString.Trim))
                    End If
                Next
            Else
                For ii As Integer = 0 To td.Rows.Count - 1
                    If testsabtk = False Then
                        ' Unlike the saved-entry branch, code_m1 to code_m3 are added as trimmed
                        ' text here, not through Val.
                        DataGridView1.Rows.Add(td.Rows(ii).Item("code_h").ToString.Trim, td.Rows(ii).Item("name_h").ToString.Trim, Val(td.Rows(ii).Item("bad").ToString.Trim), Val(td.Rows(ii).Item("bas").ToString.Trim), Val(td.Rows(ii).Item("code_g").ToString.Trim), Val(td.Rows(ii).Item("code_k").ToString.Trim), Val(td.Rows(ii).Item("code_m").ToString.Trim), Val(td.Rows(ii).Item("code_t").ToString.Trim), Val(td.Rows(ii).Item("code_t2").ToString.Trim), Val(td.Rows(ii).Item("code_v1").ToString.Trim), Val(td.Rows(ii).Item("code_v2").ToString.Trim), td.Rows(ii).Item("code_h1").ToString.Trim, td.Rows(ii).Item("code_m1").ToString.Trim, td.Rows(ii).Item("code_m2").ToString.Trim, td.Rows(ii).Item("code_m3").ToString.Trim)
                    Else
                        DataGridView2.Rows.Add(td.Rows(ii).Item("code_h").ToString.Trim, td.Rows(ii).Item("name_h").ToString.Trim, Val(td.Rows(ii).Item("bad").ToString.Trim), Val(td.Rows(ii).Item("bas").ToString.Trim), Val(td.Rows(ii).Item("code_g").ToString.Trim), Val(td.Rows(ii).Item("code_k").ToString.Trim), Val(td.Rows(ii).Item("code_m").ToString.Trim), Val(td.Rows(ii).Item("code_t").ToString.Trim), Val(td.Rows(ii).Item("code_t2").ToString.Trim), Val(td.Rows(ii).Item("code_v1").ToString.Trim), Val(td.Rows(ii).Item("code_v2").ToString.Trim), td.Rows(ii).Item("code_h1").ToString.Trim, td.Rows(ii).Item("code_m1").ToString.Trim, td.Rows(ii).Item("code_m2").ToString.Trim, td.Rows(ii).Item("code_m3").ToString.Trim)
                    End If
                Next
                ' A new entry defaults to today's date, taken from dRemoteDate and converted by
                ' MiladiToShamsi.tabdil. t5 is cleared so the later Val(t5.Text) check treats the
                ' entry as unsaved.
                t4.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                t5.Clear()
            End If
            ' In silent mode the computed rows are already in DataGridView2, and nothing below
            ' applies.
            If testsabtk = True Then Exit Sub
            Dim sum1, sum2 As Double
            If DataGridView1.Rows.Count > 0 Then
                For ii As Integer = 0 To DataGridView1.Rows.Count - 1
                    ' Cells 2 and 3 are the bad and bas columns. For example, rows with bad 100
                    ' and 0 and bas 0 and 100 give t7 = 100, t8 = 100 and t9 = 0.
                    sum1 = sum1 + Val(DataGridView1.Rows(ii).Cells(2).Value.ToString)
                    sum2 = sum2 + Val(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                Next
            End If
            t7.Text = sum1 : t8.Text = sum2 : t9.Text = sum1 - sum2

            ' A positive t5 means a saved entry was loaded. Its date and description are locked,
            ' and ToolStripButton11 and ToolStripButton17 are enabled instead of
            ' ToolStripButton10.
            If Val(t5.Text) > 0 Then
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = True
                ToolStripButton17.Enabled = True
                t6.Enabled = False
                t4.Enabled = False
            Else
                ToolStripButton17.Enabled = False
                ToolStripButton10.Enabled = True
                ToolStripButton11.Enabled = False
                t6.Enabled = True
                t4.Enabled = True
            End If
            ' An empty grid overrides the choice above, leaving all three buttons disabled.
            If DataGridView1.Rows.Count < 1 Then
                ToolStripButton17.Enabled = False
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = False
            End If


        Catch ex As Exception
            ' Any failure, including a lookup passed on from the loops, ends up here. It is shown
            ' only outside silent mode, so in silent mode the grids may be left partly filled with
            ' no notice.
            If testsabtk = False Then Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
