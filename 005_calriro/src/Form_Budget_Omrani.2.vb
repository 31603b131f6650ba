' Handles keyboard moves between the filter text boxes and DataGridView1, reformats numeric and
' date boxes as the user types, and fills the grid through dg_show. dg_show builds one SQL string
' from form-level values (code_a, code_sh, code_b, code_da, code_dy, id_salmali, s1, s2,
' noe_filde, TagsimArgam, CodeGHazine) and binds the result to the grid's columns by index. The
' Enter-key handlers focus cells of row 0, so they assume dg_show has already bound rows; if the
' grid is empty, the index error is swallowed and only the focus change happens. Each formatting
' handler writes back to Text, which re-enters the same handler.
Option Compare Text

Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form


    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        ' Key code 39 is Keys.Right, so the right arrow moves to TextBoxX12, which moves back with
        ' the left arrow (37).
        If e.KeyCode = 39 Then
            TextBoxX12.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Try
                ' SkyBlue marks the grid as the active area; Enter jumps to row 0, column 4 (bound
                ' to code_g).
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        ' Key code 37 is Keys.Left, the mirror of TextBoxX11's right-arrow move.
        If e.KeyCode = 37 Then
            TextBoxX11.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ' Unlike TextBoxX11 and TextBoxX12, this box uses a white selection and lands on
                ' column 1 (name_t2).
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Me.ActiveControl = Me.DataGridView1
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Val drops the slashes and the digits are regrouped from the right, e.g. 12345678 becomes
        ' "1234/56/78". Re-entry from the assignment formats that string back to itself, so it
        ' settles.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Puts the caret at the end, because replacing Text would otherwise move it and scramble
        ' further typing.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are stripped, and the Decimal is regrouped in threes, e.g. "1234567" becomes
        ' "1,234,567". The format has no decimal places, so any fraction is rounded off.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        ' The caption depends on the sign of the amount: a positive value selects the first
        ' caption, and zero or a negative value selects the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If

    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        ' Same thousands grouping as TextBoxX3.
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub

    ''' <summary>
    ''' Loads detail rows (noe '1') from tafsili_hasab2, each with its summed proposed credit (mab),
    ''' its posted amount from sanad (maba) and three looked-up names. It adds one total row (noe
    ''' '2') through a UNION, then binds the result to DataGridView1.
    ''' </summary>
    Private Sub dg_show()
        Dim where1 As String
        Dim tbl As New DataTable
        Dim s As String
        Dim where As String = ""
        where1 = ""
        ' NoeMali 3 selects code_g 7, otherwise 8. "where" ends with "and" to prefix the detail
        ' filter, and where1 starts with "and" to be appended to the total filter.
        If set_narmafzar.NoeMali = 3 Then
            where1 = "  and code_k=3 and code_g=7  "
            where = " code_k=3 and code_g=7 and "
        Else
            where1 = "  and code_k=3 and code_g=8  "
            where = " code_k=3 and code_g=8 and "
        End If

        ' noe_filde is a prefix that picks which etabar_pishnahadi column is summed. maba excludes
        ' sanad rows with noe 1 or 2 and divides by TagsimArgam, e.g. 2,500,000 with TagsimArgam
        ' 1000 gives 2500.
        s = "  select '' as a, code_h,name_t2,(select sum(" + noe_filde + "etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where a.code_g=code_g and  a.code_k=code_k and  a.code_m=code_m and  a.code_t=code_t and  a.code_t2=code_t2 and  a.code_a=code_a and  a.code_sh=code_sh and  a.code_b=code_b and  a.code_da=code_da and  a.code_dy=code_dy and  a.salmali=salmali ) as mab ,code_g,code_k ,code_m ,code_t ,code_t2,'1' as noe ,(select  round( sum(mab_bad-mab_bas)/" + CStr(TagsimArgam) + ",0) from sanad  where  noe<>1 and noe<>2 and   code_g=a.code_g  and   code_k=a.code_k  and   code_m=a.code_m  and   code_t=a.code_t  and   code_t2=a.code_t2  and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & ") as maba  "
        ' The TOP(1) lookups return one name each from the general, subsidiary and detail account
        ' tables that match the row's codes and fiscal year.
        s = s + ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where a.salmali=salmali and  a.code_dy=code_dy   and  a.code_da=code_da   and  a.code_g=code_g     and  a.code_k=code_k )  as name1  "
        s = s + " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where a.salmali=salmali and  a.code_dy=code_dy   and  a.code_da=code_da   and  a.code_g=code_g   and  a.code_k=code_k    and  a.code_m=code_m     )  as name2  "
        s = s + " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where a.salmali=salmali and  a.code_dy=code_dy   and  a.code_da=code_da   and  a.code_g=code_g     and  a.code_k=code_k  and  a.code_m=code_m    and  a.code_t=code_t   )  as name3  "
        ' s1 and s2 are appended verbatim after the salmali filter, so each must be empty or begin
        ' with a connector such as "and".
        s = s + " from tafsili_hasab2 as a   where " + where + "  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & s1 + s2 + "  "

        ' The total row must supply the same 14 columns in the same order as the detail select.
        ' Its maba uses CodeGHazine with code_k 3 rather than the NoeMali choice. Ordering by noe
        ' puts this row last.
        s = s + " union select '' as a,'','جمع',sum(" + noe_filde + "etabar_pishnahadi) ,'0', '0','0','0','0','2' as noe,(select round( sum(mab_bad-mab_bas)/" + CStr(TagsimArgam) + ",0)  from sanad  where  noe<>1 and noe<>2 and  code_g='" + CStr(CodeGHazine) + "' and code_k=3   and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & ") as maba,'','',''  from budje_pishnahadi_hazineomrani_manabetamin where code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & s1 + s2 + where1 + " order by noe ,code_h "

        ' FunQry is asked for a DataTable, which the grid binds to directly.
        tbl = objDbfunctions.FunQry(s, ClsFunction.DataType.DataTable)

        ' The data source is cleared and AutoGenerateColumns is turned off before rebinding, so
        ' the designer columns are kept and filled only through the DataPropertyName mappings
        ' below.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = tbl

        ' The column index to field map is fixed. Column 3 shows the empty "a" field, and the key
        ' handlers and the focus code below depend on these indexes.
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "mab"
        DataGridView1.Columns(3).DataPropertyName = "a"
        DataGridView1.Columns(4).DataPropertyName = "code_g"
        DataGridView1.Columns(5).DataPropertyName = "code_k"
        DataGridView1.Columns(6).DataPropertyName = "code_m"
        DataGridView1.Columns(7).DataPropertyName = "code_t"
        DataGridView1.Columns(8).DataPropertyName = "code_t2"
        DataGridView1.Columns(9).DataPropertyName = "maba"
        DataGridView1.Columns(10).DataPropertyName = "name3"
        DataGridView1.Columns(11).DataPropertyName = "name2"
        DataGridView1.Columns(12).DataPropertyName = "name1"

        Try

            ' Wrapping column 4 together with AllCells row sizing lets rows grow to fit their
            ' content. The Try ignores grids that have fewer columns.
            DataGridView1.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Catch ex As Exception

        End Try
        ' The last grid row is the total row because of the ORDER BY, so it gets the yellow
        ' background.
        If tbl.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            ' When jostajo is set, focus stays where it is and selection is white. Otherwise the
            ' grid takes focus at row 0, column 2 (mab), and an empty grid is silently ignored.
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(2)
            End If
        Catch ex As Exception

        End Try



    End Sub



End Class
