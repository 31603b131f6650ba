' Lists and prepares rows of the sal_mali table, limited to the five scope codes that new1 copies
' from set_data. Showing the form or pressing New runs new1, which binds the grid through db_show,
' proposes the next code from max_code, builds the next period's start and end dates from the
' latest payan, and fills ComboBox1 with names of earlier periods. Entering a grid cell copies
' that row back into the edit boxes and the combo. Every query filters on code_a, code_sh, code_b,
' code_da and code_dy, so these must be set before db_show or max_code run.
Imports System.Windows.Forms
Imports fensaro_slct

Partial Public Class Form_salmali

    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The grid's CellEnter handler fills TextBoxX1 to TextBoxX4 from the code, name, shoro and
    ''' payan columns, in that order.
    ''' </summary>
    Friend WithEvents TextBoxX1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents t_d_s As System.Windows.Forms.TextBox
    Friend WithEvents t_d_t As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function sql_str(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' Loads every sal_mali row in the current scope, ordered by code, and binds it to the grid.
    ''' </summary>
    Public Sub db_show()
        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry("SELECT *FROM sal_mali   where code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' order by code", ClsFunction.DataType.DataTable)
        ' With auto-generation off, the grid keeps its designer columns and only their
        ' DataPropertyName links change.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dt1
        ' Columns are linked by position, so the designer column order must stay code, name,
        ' shoro, payan, name_sal_gabl.
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "shoro"
        DataGridView1.Columns(3).DataPropertyName = "payan"
        DataGridView1.Columns(4).DataPropertyName = "name_sal_gabl"
    End Sub

    ''' <summary>
    ''' Returns one more than the highest code in the scope, or 1 if the scope has no rows; e.g. a
    ''' highest code of 7 gives 8.
    ''' </summary>
    Private Function max_code() As Integer
        Dim sdas As New SqlClient.SqlDataAdapter
        Dim dst As New DataSet

        sdas.SelectCommand = New SqlClient.SqlCommand
        sdas.SelectCommand.Connection = ClsFunction.setcon()
        sdas.SelectCommand.CommandText = "SELECT max(code) as [max] FROM sal_mali  where code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "'"
        sdas.SelectCommand.CommandType = CommandType.Text
        sdas.Fill(dst, "sal_mali")

        ' MAX always returns a single row even when nothing matches, so Rows(0) exists; its value
        ' is DBNull when the scope is empty.
        If IsDBNull(dst.Tables("sal_mali").Rows(0).Item(0)) = False Then
            ' Val reads only the leading digits, so a non-numeric code counts as 0 and yields 1.
            max_code = Val(dst.Tables("sal_mali").Rows(0).Item(0).ToString) + 1
        Else
            max_code = 1
        End If

        dst = Nothing
    End Function
    ''' <summary>
    ''' Resets the form for a new entry; it must run before any query because it is what sets the
    ''' scope codes.
    ''' </summary>
    Public Sub new1()

        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        db_show()
        ' The integer from max_code is converted implicitly to text.
        TextBoxX1.Text = max_code()
        TextBoxX2.Text = ""
        Dim ad As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        ad.SelectCommand = New SqlClient.SqlCommand
        ad.SelectCommand.Connection = ClsFunction.setcon()
        Me.ActiveControl = TextBoxX1
        TextBoxX1.SelectAll()
        ad.SelectCommand.CommandText = "SELECT max(payan)" & _
                                                                            "FROM sal_mali  where code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' "
        ad.SelectCommand.CommandType = CommandType.Text
        ad.Fill(ds, "sal_mali2")
        Try
            ' Throws when the grid has no current row; the exception is swallowed so an empty grid
            ' does not stop the reset.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        ' The new period starts the year after the latest payan, taken from its first four
        ' characters: a payan of 1401/12/29 gives year 1402 and a start of 1402/01/01.
        If DataGridView1.Rows.Count > 0 Then
            TextBoxX3.Text = Trim(Val(Mid(ds.Tables("sal_mali2").Rows(0).Item(0).ToString, 1, 4)) + 1) & "/01/01"

            ' The end date first tries day 30 of month 12, e.g. 1402/12/30; if
            ' shamsi_to_miliadi.tabdil does not turn that into a value IsDate accepts, day 29 is
            ' used.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(Val(Mid(ds.Tables("sal_mali2").Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30")) = True Then
                TextBoxX4.Text = Trim(Val(Mid(ds.Tables("sal_mali2").Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30"
            Else
                TextBoxX4.Text = Trim(Val(Mid(ds.Tables("sal_mali2").Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/29"
            End If
        Else
            ' With no rows in the grid there is no earlier period to follow, so both dates are
            ' left blank for manual entry.
            TextBoxX3.Text = ""
            TextBoxX4.Text = ""
        End If

        TextBoxX2.Text = ""
        ds = Nothing
        TextBoxX3.Enabled = True
        TextBoxX4.Enabled = True
        ' Gathers the periods whose payan is less than the new start date, as a comparison of the
        ' two strings, for use as the previous-period choice.
        dtab = objDbfunctions.FunQry("SELECT name,code from sal_mali   where payan  < '" & sql_str(Trim(TextBoxX3.Text)) & "' and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' order by code", ClsFunction.DataType.DataTable)
        ComboBox1.Items.Clear()
        If dtab.Rows.Count > 0 Then
            For i As Integer = 0 To dtab.Rows.Count - 1
                ComboBox1.Items.Add(Trim(dtab.Rows(i).Item(0).ToString))

            Next
            ' Preselects the last item, which is the one with the highest code, since the query
            ' orders by code.
            ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        End If
        TextBoxX2.Focus()

    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        new1()
    End Sub

    Private Sub Form_salmali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    ''' <summary>
    ''' new1 runs on Shown rather than Load, so its focus and selection calls act on a form that is
    ''' already visible.
    ''' </summary>
    Private Sub Form_salmali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        new1()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the entered row's five cells into the edit boxes by position. Any exception, such as
    ''' from a missing current row, stops the copy and leaves the remaining boxes as they were.
    ''' </summary>
    Private Sub DataGridViewX1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        Try
            TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
            TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
            ComboBox1.Text = Trim(DataGridView1.CurrentRow.Cells(4).Value)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Enter or Down moves to the name box only when the code box is not blank; otherwise focus
    ''' stays, so a blank field cannot be skipped.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBoxX1.Text) <> "" Then
                TextBoxX2.Focus()
            Else
                TextBoxX1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up returns to the code box, and Enter or Down goes on to the start date only if the name box
    ''' is not blank.
    ''' </summary>
    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX2.Text) <> "" Then
                TextBoxX3.Focus()
            Else
                TextBoxX2.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern one step further: Up goes back to the name box, and a non-blank start date lets
    ''' Enter or Down move to the end date box.
    ''' </summary>
    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX3.Text) <> "" Then
                TextBoxX4.Focus()
            Else
                TextBoxX3.Focus()
            End If
        End If
    End Sub

End Class
