' Drives a budget-entry form: it reformats typed numbers and dates, moves keyboard focus between
' two text boxes and into the grid, and loads the grid from a database query. dg_show builds its
' SQL from class-level state (CodeGHazine, code_sal_gabl, code_sal_magabl, sal, TagsimArgam, s1,
' s2, set_data) and the ComboBoxEx1 choice. It then binds the result to designer-defined columns
' by position and puts focus in the grid unless jostajo is set. The Enter handlers in TextBoxX11
' and TextBoxX12 use the same grid-focus steps as the end of dg_show.
Option Compare Text
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports Fensaro
Imports Microsoft.Office.Interop
Imports System.Data
Imports Miritor
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariShora1401
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right arrow sends focus to TextBoxX12. Enter selects row 0, column 2 of the grid.
    ''' ActiveControl is set before Rows(0) is read, so with an empty grid the grid still gets focus
    ''' and the Catch absorbs only the failed cell selection.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX12.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(2)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the TextBoxX11 handler: Left arrow returns focus to TextBoxX11, and Enter enters
    ''' the grid at row 0, column 2.
    ''' </summary>
    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX11.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(2)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Strips existing slashes, reads the leading digits with Val and reapplies the date mask,
        ' so typing 14011225 shows 1401/12/25.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Reassigning Text moves the caret to the start, so it is put back at the end to let
        ' typing continue.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub
    ''' <summary>
    ''' The same regrouping pattern is used for TextBoxX1, X2, X3, X4, X5, X6, X7, X8, X9 and X10.
    ''' Commas are removed, the text is parsed with CDec and thousands separators are re-inserted,
    ''' for example 1234567 becomes 1,234,567.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub
    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub
    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub
    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub
    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub
    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)

        ' Chooses the caption from the sign of the amount after regrouping. A value above zero
        ' gives the first caption, and zero or a negative value such as -500 gives the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If

    End Sub
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub
    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub
    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub


    ''' <summary>
    ''' Reloads the grid. It first deletes table rows whose code_g is 0, then filters on CodeGHazine
    ''' and a code_k chosen from ComboBoxEx1, and unions the detail rows with one total row.
    ''' </summary>
    Private Sub dg_show()
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari where code_g=0", ClsFunction.DataType.DataTable)
        s = ""
        ' Only index 0 selects code_k '1'. Every other index, including -1 when nothing is
        ' selected, selects code_k '2'.
        If ComboBoxEx1.SelectedIndex = 0 Then
            s = " and (code_g='" & CodeGHazine & "'  and code_k='1' ) "
        Else
            s = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "
        End If
        Dim dt As New DataTable
        Dim sql As String = ""
        sql = " select code_h,name_t2,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi,code_g,code_k,code_m,code_t,code_t2,'1' as noe from budje_pishnahadi_hazinejari_f_showShora(" & code_sal_gabl & "," & code_sal_magabl & "," & sal - 1 & "," & sal - 2 & "," & TagsimArgam & ")  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & s & "  "
        ' The total row repeats every detail filter so its sums cover exactly the listed rows. It
        ' sums only the three amount columns and fills the count and code columns with '0'. Its
        ' noe of '2' sorts it after all detail rows (noe '1'), which are ordered by code_h.
        sql = sql & " union select '','جمع' as a,'0',sum(mab_g_salmagabl),'0',sum(mab_mosavab_salgabl),'0',sum(mab_pishnadi),'0','0','0','0','0','2' as noe from budje_pishnahadi_hazinejari_f_showShora(" & code_sal_gabl & "," & code_sal_magabl & "," & sal - 1 & "," & sal - 2 & "," & TagsimArgam & ")  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & s & "  order by noe,code_h"
        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        ' With auto-generation off, the designer columns stay in place and are mapped by index
        ' below. The grid must therefore have at least 13 columns in this order.
        Me.DataGridView1.AutoGenerateColumns = False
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

        ' The aggregate half of the union always yields one row, so after a successful query the
        ' last row is the total row and gets the highlight.
        If dt.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            ' When jostajo is true, the selection colour is white and focus is left where it is.
            ' Otherwise the grid takes focus at row 0, column 2, the first count column.
            If jostajo = True Then
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(2)
            End If
        Catch ex As Exception

        End Try
    End Sub



End Class
