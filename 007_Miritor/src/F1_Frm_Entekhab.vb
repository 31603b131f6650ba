' Shows a small read-only pick list and writes the chosen text into the current cell of the grid
' on Frm_KososoiyatAvamel. The caller sets Noe before the form is shown, and the Shown handler
' uses it to fill a table with one fixed set of labels, each with a sort number. Double-click,
' Enter on the grid, or the select button all route through entekhab, which copies the value and
' closes the form.
Imports System.Windows.Forms.MaskedTextBox
Imports Janus.Windows.GridEX
Public Class F1_Frm_Entekhab
    ''' <summary>
    ''' Selects which label set Shown loads (1 to 4); any other value adds no fixed rows.
    ''' </summary>
    Public Noe As Integer
    Private Sub F1_Frm_Entekhab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs on each showing, so the grid's old source, filter and filter-row text are cleared
    ''' first; failures there are ignored.
    ''' </summary>
    Private Sub F1_Frm_Entekhab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
        Catch ex As Exception
        End Try

        Dim dtbSoorat As New DataTable
        ' The query fixes the column layout the Rows.Add calls rely on: name_mazaya first, then an
        ' integer column a.
        dtbSoorat = objDbfunctions.FunQry("select name_mazaya, cast('0' as int) as a   from p_av_moarefi_mazaya  where name_mazaya='@#' ", ClsFunction.DataType.DataTable)
        ' Only this branch clears the rows before adding; here the labels are the twelve calendar
        ' months numbered 1 to 12.
        If Noe = 1 Then
            dtbSoorat.Rows.Clear()
            dtbSoorat.Rows.Add("فروردین", 1)
            dtbSoorat.Rows.Add("اردیبهشت", 2)
            dtbSoorat.Rows.Add("خرداد", 3)
            dtbSoorat.Rows.Add("تیر", 4)
            dtbSoorat.Rows.Add("مرداد", 5)
            dtbSoorat.Rows.Add("شهریور", 6)
            dtbSoorat.Rows.Add("مهر", 7)
            dtbSoorat.Rows.Add("آبان", 8)
            dtbSoorat.Rows.Add("آذر", 9)
            dtbSoorat.Rows.Add("دی", 10)
            dtbSoorat.Rows.Add("بهمن", 11)
            dtbSoorat.Rows.Add("اسفند", 12)
        End If
        If Noe = 2 Then
            dtbSoorat.Rows.Add("روز", 1)
            dtbSoorat.Rows.Add("ساعت", 2)
            dtbSoorat.Rows.Add("ساعت / دقیقه", 3)
            dtbSoorat.Rows.Add("روز/ساعت/دقیقه", 4)
            dtbSoorat.Rows.Add("مورد", 5)
        End If
        If Noe = 3 Then
            dtbSoorat.Rows.Add("بطور ثابت", 1)
            dtbSoorat.Rows.Add("بر اساس کارکرد موثر", 2)
            dtbSoorat.Rows.Add("بر اساس 30 روز", 3)
        End If
        If Noe = 4 Then
            dtbSoorat.Rows.Add("برمبنای روز", 1)
            dtbSoorat.Rows.Add("بر مبنای ساعت", 2)
            dtbSoorat.Rows.Add("هیچکدام", 3)
        End If
        Me.DataGridView1.RootTable.AllowEdit = InheritableBoolean.False
        ' Sorting on a keeps the list in the numbered order, e.g. month 10 after month 9.
        dtbSoorat.DefaultView.Sort = "a ASC"
        Me.DataGridView1.DataSource = dtbSoorat
        Me.DataGridView1.RootTable.Columns(0).DataMember = "name_mazaya"
        Me.DataGridView1.RootTable.Columns(1).DataMember = "a"
    End Sub

    Private Sub entekhab()
        Try
            ' Trims column 0 of the picked row and writes it into whichever cell is current in the
            ' other form's grid; any failure, such as no current row, shows the select-a-row
            ' message and leaves this form open.
            Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(Frm_KososoiyatAvamel.DataGridView1.CurrentColumn.Index).Value = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim
            Me.Close()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        entekhab()
    End Sub

    Private Sub DataGridView1_DropDown(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles DataGridView1.DropDown
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        entekhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            entekhab()
        End If
    End Sub

End Class
