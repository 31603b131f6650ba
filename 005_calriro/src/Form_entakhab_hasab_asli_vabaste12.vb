' Lets the user pick an account from the codes used in vouchers and hands the chosen codes back to
' the form that opened it. On load the grid gets fixed columns whose positions match the cell
' indices entakab reads, and db2_show then fills it from dbo.sanad2show. The query is limited to
' the company codes in set_data and to the current fiscal year, or to a range of years when
' Form_Daftare_Hesab is open with valid dates. Double-click, Enter, F12 or the select button call
' entakab, which writes the row's codes into Form_Daftare_Hesab or into set_data and then closes.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports calriro.fensaroTexbox
Imports System.Data
Imports System.Data.OleDb

Public Class Form_entakhab_hasab_asli_vabaste12
    ''' <summary>
    ''' Result of the last db2_show query, replaced on every reload and bound as the grid's data
    ''' source.
    ''' </summary>
    Dim dtab As New DataTable
    Dim s1, s2, s3, s4, s5 As String
    Public active_form As String
    Public noe As Integer
    Public name_form As String

    ''' <summary>
    ''' Closes without choosing, so Form_Daftare_Hesab and set_data keep their previous values.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 opens Form_tarif_hasab modally and requeries once it closes, so changes made there appear
    ''' in the grid. Escape closes without choosing, and F12 selects the current row.
    ''' </summary>
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then

            Form_tarif_hasab.ShowDialog()
            db2_show()

        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from a single SQL query, clears its filters and sort, makes it read-only
    ''' and focuses it.
    ''' </summary>
    Private Sub db2_show()

        ' Default year filter, which keeps only rows of the current fiscal year id_salmali.
        Dim s_q1 As String = "  and  salmali  =" & id_salmali & "  "
        If Form_Daftare_Hesab.Visible Then
            ' Both boxes must parse as dates after tabdil. Otherwise the single-year filter stays.
            If IsDate(tabdil(Form_Daftare_Hesab.TextBox3.Text)) And IsDate(tabdil(Form_Daftare_Hesab.TextBox4.Text)) Then
                ' Widens the filter to every fiscal year of the same company codes that lies
                ' inside the span. Only the first four characters of each box are used, joined to
                ' fixed start-of-year and end-of-year suffixes.
                s_q1 = "  and  salmali  in (select code from sal_mali where  shoro>='" & Form_Daftare_Hesab.TextBox3.Text.Substring(0, 4).Replace("'", "''") & "/01/01'    and  payan<='" & Form_Daftare_Hesab.TextBox4.Text.Substring(0, 4).Replace("'", "''") & "/12/30' " & _
  "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) "

            End If
        End If
        Dim s_qq As String = ""
        ' Distinct codes of every account level plus the linked group levels. Each name comes from
        ' a correlated subquery keyed on the row's own year and company codes.
        s_qq = " SELECT      distinct  code_g , code_k, code_m, code_t, code_t2, code_goroh, code_zirgoroh, code_m1, code_m2, code_m3,code_dy,code_da "
        s_qq += " ,(select  name_g  from goroh_hasab where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_g=code_g   ) as name_g "
        s_qq += " ,(select  name_k  from kol_hasab where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_g=code_g  and a.code_k=code_k  ) as name_k "
        s_qq += " ,(select  name_m  from moein_hasab where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_g=code_g  and a.code_k=code_k   and a.code_m=code_m ) as name_m "
        s_qq += " ,(select  name_t  from tafsili_hasab where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_g=code_g  and a.code_k=code_k   and a.code_m=code_m    and a.code_t=code_t) as name_t "
        s_qq += " ,(select  name_t2  from tafsili_hasab2 where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_g=code_g  and a.code_k=code_k   and a.code_m=code_m    and a.code_t=code_t  and a.code_t2=code_t2) as name_t2 "

        ' The linked group's name is found by matching groh_vabaste.code_m to the row's
        ' code_goroh.
        s_qq += " ,(select  name_m  from groh_vabaste where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_goroh=code_m   ) as name_gv "
        ' The zirgroh_vabaste lookups differ by which levels are filled. name_zv takes the entry
        ' with code_m1=0, name_m1 the one with code_m1>0 and code_m2=0, and name_m2 the one with
        ' code_m2>0 and code_m3=0.
        s_qq += " ,(select  name_m  from zirgroh_vabaste where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m and code_m>0 and code_m1=0   )as name_zv "
        s_qq += " ,(select  name_m  from zirgroh_vabaste where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m and a.code_m1=code_m1 and code_m1>0 and code_m2=0   )as name_m1 "
        s_qq += " ,(select  name_m  from zirgroh_vabaste where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m and a.code_m1=code_m1   and a.code_m2=code_m2 and code_m2>0 and code_m3=0   )as name_m2 "
        ' name_m3 requires both code_m2 and code_m3 of the entry to be above zero.
        s_qq += " ,(select  name_m  from zirgroh_vabaste where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and code_m2>0 and code_m3>0   ) as name_m3 "
        ' Displayed code: plain code_h when the row has no linked group, or trimmed code_h
        ' followed by code_mh when code_m1 is 0. For example, code_h 1101 and code_mh 5 give
        ' '11015'. Otherwise it is code_h followed by the matching zirgroh_vabaste code_boje.
        s_qq += " ,case when  code_goroh=0 then    code_h  else case when  code_m1=0 then ltrim(rtrim( cast( code_h as nvarchar(20)))) +  ltrim(rtrim(cast( code_mh as nvarchar(20)) )) else  (select    ltrim(rtrim(cast( a.code_h as nvarchar(20))))+  ltrim(rtrim(cast( code_boje as nvarchar(20))))  from zirgroh_vabaste where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3    )   end end as code_h "

        ' Displayed name: from code_hasab when the row has no linked group, otherwise from the
        ' matching zirgroh_vabaste entry.
        s_qq += " ,case when  code_goroh=0 then (select  name_m  from code_hasab where a.code_dy=code_dy and   a.code_da=code_da and  a.salmali=salmali and a.code_g=code_g  and a.code_k=code_k   and a.code_m=code_m    and a.code_t=code_t  and a.code_t2=code_t2) else  " & _
                  "(select  name_m  from zirgroh_vabaste where a.code_dy=code_dy And   a.code_da=code_da And  a.salmali=salmali And a.code_goroh=code_groh And a.code_zirgoroh=code_m And a.code_m1=code_m1   And a.code_m2=code_m2   And a.code_m3=code_m3     )End  As name_h "

        ' code_g>0 drops rows without a group. The year filter s_q1 and set_data's company codes
        ' are spliced straight into the SQL text.
        s_qq = s_qq & " FROM            dbo.sanad2show as a  where code_g>0 " & s_q1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' salmali, code_h and code_mh are grouped so the subqueries and CASE can use them. Because
        ' salmali is not selected, DISTINCT merges rows from different years whose codes and names
        ' all match.
        s_qq = s_qq & "  GROUP BY code_g, code_k, code_m, code_t, code_t2, code_goroh, code_zirgoroh, code_m1, code_m2, code_m3,code_dy,code_da,salmali,code_h,code_mh "

        ' FunQry runs the query and returns its rows as a DataTable.
        dtab = objDbfunctions.FunQry(s_qq, ClsFunction.DataType.DataTable)
        ' Drops any filter left from an earlier load before rebinding.
        DataGridView3.RootTable.FilterCondition = Nothing
        ' Empties the filter-row cells. If a cell index does not exist, the exception skips the
        ' remaining assignments without a message.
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

        Try

            ' Unbinds first. If this fails, the method returns and the grid keeps its old rows.
            DataGridView3.DataSource = Nothing

        Catch ex As Exception
            Exit Sub
        End Try


        DataGridView3.DataSource = dtab
        ' Puts focus in the grid with column 1 (name_h) as the current column. Errors here are
        ' ignored.
        Try

            DataGridView3.Focus()
            DataGridView3.Row = -2
            DataGridView3.CurrentColumn = DataGridView3.RootTable.Columns(1)
        Catch ex As Exception

        End Try

        ' Read-only and with sort keys cleared, so rows appear in query order. Filters are emptied
        ' again after binding.
        DataGridView3.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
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
    ''' Columns must exist before db2_show binds dtab, because entakab reads cells by position.
    ''' </summary>
    Private Sub Form_entakhab_hasab_asli_vabaste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid's columns in the order entakab reads them (its layout is not in the source).
        For Each column As String In {"code_h", "name_h", "name_g", "name_k", "name_m", "name_t", "name_t2", "name_gv", "name_zv", "name_m1", "name_m2", "name_m3", "code_g", "code_k", "code_m", "code_t", "code_t2", "code_goroh", "code_zirgoroh", "code_m1", "code_m2", "code_m3", "code_dy", "code_da"}
            ' DataMember ties each grid column to the DataTable column of the same name. A name's
            ' position in the array is the cell index used later; for example, 12 is code_g and 17
            ' is code_goroh.
            DataGridView3.RootTable.Columns.Add(column).DataMember = column
        Next
        db2_show()

    End Sub

    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    End Sub
    ''' <summary>
    ''' Copies the current row's codes to the caller and closes. Form_Daftare_Hesab takes priority
    ''' over set_data when it is visible.
    ''' </summary>
    Private Sub entakab()
        Try
            If Form_Daftare_Hesab.Visible Then
                ' Cells 12 to 16 are code_g, code_k, code_m, code_t and code_t2. Val turns a blank
                ' cell into 0.
                Form_Daftare_Hesab.g1 = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                Form_Daftare_Hesab.k1 = Val(DataGridView3.CurrentRow.Cells(13).Value.ToString)
                Form_Daftare_Hesab.m1 = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                Form_Daftare_Hesab.t1 = Val(DataGridView3.CurrentRow.Cells(15).Value.ToString)
                Form_Daftare_Hesab.t12 = Val(DataGridView3.CurrentRow.Cells(16).Value.ToString)
                ' Looks up the code and name in code_hasab. When several years match, the ORDER BY
                ' puts id_salmali first and then the newest year. TOP 1 therefore prefers the
                ' current year and falls back to the latest one.
                Form_Daftare_Hesab.TextBoxX1.Text = Trim(objDbfunctions.FunQry("select top 1 code_h from code_hasab  where     code_g  =" & Form_Daftare_Hesab.g1 & "  and  code_k  =" & Form_Daftare_Hesab.k1 & "  and  code_t  =" & Form_Daftare_Hesab.t1 & "  and  code_m  =" & Form_Daftare_Hesab.m1 & "  and  code_t2  =" & Form_Daftare_Hesab.t12 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by case when salmali=" & id_salmali & " then 0 else 1 end, salmali desc ", ClsFunction.DataType.String))
                Form_Daftare_Hesab.TextBoxX2.Text = Trim(objDbfunctions.FunQry("select top 1 name_m from code_hasab  where     code_g  =" & Form_Daftare_Hesab.g1 & "  and  code_k  =" & Form_Daftare_Hesab.k1 & "  and  code_t  =" & Form_Daftare_Hesab.t1 & "  and  code_m  =" & Form_Daftare_Hesab.m1 & "  and  code_t2  =" & Form_Daftare_Hesab.t12 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by case when salmali=" & id_salmali & " then 0 else 1 end, salmali desc ", ClsFunction.DataType.String))
                ' Has its own Try, so a failure in the linked group part only clears those fields
                ' and keeps the account already written.
                Try

                    ' Cells 17 to 21 are code_goroh, code_zirgoroh, code_m1, code_m2 and code_m3.
                    Form_Daftare_Hesab.g = Val(DataGridView3.CurrentRow.Cells(17).Value.ToString)
                    Form_Daftare_Hesab.z = Val(DataGridView3.CurrentRow.Cells(18).Value.ToString)
                    Form_Daftare_Hesab.cm1 = Val(DataGridView3.CurrentRow.Cells(19).Value.ToString)
                    Form_Daftare_Hesab.cm2 = Val(DataGridView3.CurrentRow.Cells(20).Value.ToString)
                    Form_Daftare_Hesab.cm3 = Val(DataGridView3.CurrentRow.Cells(21).Value.ToString)
                    ' A group code above zero means the row carries a linked group. Otherwise
                    ' TextBox5 and TextBox6 are emptied.
                    If Form_Daftare_Hesab.g > 0 Then
                        If Form_Daftare_Hesab.cm1 > 0 Then
                            ' With a sub-level, the code shown is the entry's code_boje, again
                            ' preferring the current year.
                            Form_Daftare_Hesab.TextBox5.Text = Trim(objDbfunctions.FunQry("select top 1 code_boje from zirgroh_vabaste     where  code_groh  =" & Form_Daftare_Hesab.g & "  and  code_m  =" & Form_Daftare_Hesab.z & "  and  code_m1  =" & Form_Daftare_Hesab.cm1 & "  and  code_m2  =" & Form_Daftare_Hesab.cm2 & "  and  code_m3  =" & Form_Daftare_Hesab.cm3 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by case when salmali=" & id_salmali & " then 0 else 1 end, salmali desc ", ClsFunction.DataType.String))
                        Else
                            ' Without sub-levels, group and subgroup are joined as text. For
                            ' example, g 3 and z 12 give '312'.
                            Form_Daftare_Hesab.TextBox5.Text = Form_Daftare_Hesab.g.ToString & Form_Daftare_Hesab.z.ToString

                        End If
                        Form_Daftare_Hesab.TextBox6.Text = Trim(objDbfunctions.FunQry("select top 1 name_m from zirgroh_vabaste  where     code_groh  =" & Form_Daftare_Hesab.g & "  and  code_m  =" & Form_Daftare_Hesab.z & "  and  code_m1  =" & Form_Daftare_Hesab.cm1 & "  and  code_m2  =" & Form_Daftare_Hesab.cm2 & "  and  code_m3  =" & Form_Daftare_Hesab.cm3 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by case when salmali=" & id_salmali & " then 0 else 1 end, salmali desc ", ClsFunction.DataType.String))

                    Else
                        Form_Daftare_Hesab.TextBox5.Text = ""
                        Form_Daftare_Hesab.TextBox6.Text = ""

                    End If


                Catch ex As Exception
                    Form_Daftare_Hesab.g = 0
                    Form_Daftare_Hesab.z = 0
                    Form_Daftare_Hesab.cm1 = 0
                    Form_Daftare_Hesab.cm2 = 0
                    Form_Daftare_Hesab.cm3 = 0
                    Form_Daftare_Hesab.TextBox5.Text = ""
                    Form_Daftare_Hesab.TextBox6.Text = ""
                End Try

                ' Exit Sub keeps the set_data branch from also running.
                Me.Close()
                Exit Sub

            End If

            ' Writes to set_data only when TabItem12 is selected. With any other tab the form
            ' still closes but writes nothing.
            If TabControl1.SelectedTab.Name = "TabItem12" Then
                set_data.code_h = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                set_data.name_h = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                ' The v code and name are emptied rather than carried over from an earlier choice.
                set_data.code_v = ""
                set_data.name_v = ""
                set_data.code_v1 = Val(DataGridView3.CurrentRow.Cells(17).Value.ToString)
                set_data.code_v2 = Val(DataGridView3.CurrentRow.Cells(18).Value.ToString)
                ' The linked account's levels, which the callers store beside the account.
                set_data.code_m1 = Val(DataGridView3.CurrentRow.Cells(19).Value.ToString)
                set_data.code_m2 = Val(DataGridView3.CurrentRow.Cells(20).Value.ToString)
                set_data.code_m3 = Val(DataGridView3.CurrentRow.Cells(21).Value.ToString)
                set_data.code_g = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                set_data.code_k = Val(DataGridView3.CurrentRow.Cells(13).Value.ToString)
                set_data.code_m = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                set_data.code_t1 = Val(DataGridView3.CurrentRow.Cells(15).Value.ToString)
                set_data.code_t2 = Val(DataGridView3.CurrentRow.Cells(16).Value.ToString)
            End If

            ' Closes even when nothing was written.
            Me.Close()
        Catch ex As Exception
            ' With no current row, for example when the grid is empty, the error is dropped
            ' silently and the form stays open.
            If DataGridView3.CurrentRow Is Nothing Then Exit Sub
            ' Clears the account codes and boxes on Form_Daftare_Hesab so a partly written choice
            ' is not left behind.
            If Form_Daftare_Hesab.Visible Then
                Form_Daftare_Hesab.g1 = 0
                Form_Daftare_Hesab.k1 = 0
                Form_Daftare_Hesab.m1 = 0
                Form_Daftare_Hesab.t1 = 0
                Form_Daftare_Hesab.t12 = 0
                Form_Daftare_Hesab.TextBoxX1.Text = ""
                Form_Daftare_Hesab.TextBoxX2.Text = ""
            End If
            ' Shows the error text in a right-aligned message box with an OK button.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown

        ' Lets F12 select the row while focus is on the navigator.
        If e.KeyCode = Keys.F12 Then

            entakab()

        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Errors from the dialog are swallowed, and the grid is reloaded either way.
        Try
            Form_tarif_hasab.ShowDialog()


        Catch ex As Exception

        End Try
        db2_show()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens Form_tarif_hasab_Vabaste modally. The grid is not requeried afterwards.
        Form_tarif_hasab_Vabaste.ShowDialog()
    End Sub

    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView3.RowDoubleClick
        entakab()
    End Sub

    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter in the grid selects the current row, the same as a double-click.
        If e.KeyCode = Keys.Enter Then
            entakab()

        End If
    End Sub
End Class
