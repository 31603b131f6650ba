' Handles the events of the dependents tariff form. The c1 combo box sets the shared gofl field to
' a SQL condition fragment and then reloads the grid of whichever tab is showing. Grid edits on
' DataGridView2 are committed as soon as a checkbox is clicked or toggled with Space. Toolbar
' buttons open the per-person dialog and export a joined group, subgroup and address report to
' Excel. Option Compare Text makes string comparisons such as the tab name check case-insensitive.
Option Compare Text
Imports calriro.clsfunctionDB
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        gofl = ""
        ' Index 0 excludes rows whose gofl is '1', and index 1 keeps only those rows. Any other
        ' index, such as -1 with nothing selected, leaves gofl empty, so no condition is added.
        If c1.SelectedIndex = 0 Then gofl = " and gofl <> '1' "
        If c1.SelectedIndex = 1 Then gofl = " and gofl = '1' "
        ' Under Option Compare Text, a tab named "tabitem1" would also match.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            db_m_show()
        Else
            db_zirgroh_show()
        End If
    End Sub

    Private Sub DataGridView2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseUp
        'run function when mouse click For checkbox value change
        Try
            ' Commits the pending cell edit so a checkbox change takes effect immediately instead
            ' of when the cell is left. Failures are ignored.
            DataGridView2.EndEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        ' Call if Key value is Space
        If e.KeyCode = Keys.Space Then
            'run function when mouse click For checkbox value change
            Try
                ' Space toggles a checkbox cell, so its edit is committed the same way as a mouse
                ' click.
                DataGridView2.EndEdit()
            Catch ex As Exception
            End Try
        End If
    End Sub


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opened modally. The dialog reads TextBox1 and TextBoxX8 from this form's default
        ' instance to choose its rows.
        Form_tarif_hasab_VabasteAfrad.ShowDialog()

    End Sub

    Private Sub BindingNavigator1_RefreshItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.RefreshItems

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim rdo1 As New DataTable
        Dim sql As String = ""
        Dim sql_where As String = ""

        ' The group filter applies only when the text parses to a positive number. For example,
        ' "0" or "abc" gives Val 0, so all groups are exported.
        If Val(TextBoxX8.Text) > 0 Then sql_where += " and   groh_vabaste.code_m ='" + Replace(Trim(TextBoxX8.Text), "'", "''") + "'   "
        sql += " SELECT        groh_vabaste.code_m as [کد گروه], groh_vabaste.name_m as [نام گروه], zirgroh_vabaste.code_m  as [کد وابسته], zirgroh_vabaste.name_m  as [نام وابسته], zirgroh_vabaste.adamchapgovahi as [عدم چاپ گواهی], zirgroh_vabaste.sarfnazar as [صرف نظر روز در جریمه], "
        sql += "                       zirgroh_vabaste.Darsadkhak as [درصد جریمه خاک برداری], AddressAll.Nam as [نام], AddressAll.Name as [نام خانوادگی] , AddressAll.ShMeli as [شماره ملی], AddressAll.Mobile as [موبایل], AddressAll.Tel as [تلفن], AddressAll.Fax as [فکس] , AddressAll.name_ostan as [استان], AddressAll.name_shahr as [شهر], AddressAll.Address as [آدرس] "
        sql += " FROM            groh_vabaste INNER JOIN"
        ' Groups and subgroups must match on year, group code, code_dy and code_da, so only
        ' subgroups of the same year and scope pair up.
        sql += "                        zirgroh_vabaste ON groh_vabaste.salmali = zirgroh_vabaste.salmali AND groh_vabaste.code_m = zirgroh_vabaste.code_groh AND groh_vabaste.code_dy = zirgroh_vabaste.code_dy AND "
        sql += "                       groh_vabaste.code_da = zirgroh_vabaste.code_da LEFT OUTER JOIN"
        ' The left join keeps subgroups that have no address row, leaving their address columns
        ' empty.
        sql += "                       AddressAllShow as  AddressAll ON zirgroh_vabaste.code_m = AddressAll.v2 AND zirgroh_vabaste.code_groh = AddressAll.v1  AND "
        sql += "                       zirgroh_vabaste.code_dy = AddressAll.code_dy AND zirgroh_vabaste.code_da = AddressAll.code_da where groh_vabaste.code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and groh_vabaste.salmali='" & set_data.id_salmali & "'  " & sql_where & " order by  groh_vabaste.code_m,zirgroh_vabaste.code_m  "
        rdo1 = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        ' The result goes straight to Excel without being shown in a grid.
        ClsFunction.ExportToExcelDt(rdo1, "")
    End Sub
End Class
