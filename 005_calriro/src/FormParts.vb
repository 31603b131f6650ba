''' <summary>
''' The parts the forms written from their callers are built of (their source has no designer): a
''' captioned box in the form's top row, a button there, and a read-only list that fills the rest.
''' </summary>
Public Class FormParts

    ''' <summary>The form's top row, where its boxes and buttons go in order.</summary>
    Public Shared Function TopRow(ByVal f As Form) As FlowLayoutPanel
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .RightToLeft = RightToLeft.Yes, .Padding = New Padding(4)}
        f.Controls.Add(p)
        f.RightToLeft = RightToLeft.Yes
        f.StartPosition = FormStartPosition.CenterScreen
        f.ClientSize = New Size(900, 560)
        Return p
    End Function

    ''' <summary>Adds c to the row after its caption; c keeps the name the callers use.</summary>
    Public Shared Function Field(Of T As Control)(ByVal row As Control, ByVal name As String, ByVal caption As String, ByVal c As T, Optional ByVal width As Integer = 140) As T
        c.Name = name
        c.Width = width
        row.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Margin = New Padding(3, 7, 3, 3)})
        row.Controls.Add(c)
        Return c
    End Function

    Public Shared Function Btn(ByVal row As Control, ByVal name As String, ByVal text As String) As Button
        Dim b As New Button With {.Name = name, .Text = text, .AutoSize = True}
        row.Controls.Add(b)
        Return b
    End Function

    ''' <summary>A read-only list filling the form below its top row.</summary>
    Public Shared Function List(ByVal f As Form, ByVal name As String) As DataGridView
        Dim g As New DataGridView With {.Name = name, .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RightToLeft = RightToLeft.Yes,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        f.Controls.Add(g)
        g.BringToFront()
        Return g
    End Function

    ''' <summary>Shows the rows with the given headers over their columns, in order.</summary>
    Public Shared Sub Show(ByVal g As DataGridView, ByVal dt As DataTable, ByVal ParamArray headers() As String)
        g.DataSource = Nothing
        g.AutoGenerateColumns = True
        g.DataSource = dt
        For i As Integer = 0 To Math.Min(headers.Length, g.Columns.Count) - 1
            g.Columns(i).HeaderText = headers(i)
        Next
        For i As Integer = headers.Length To g.Columns.Count - 1
            g.Columns(i).Visible = False
        Next
    End Sub

    ''' <summary>The current row's value of a column of its data, or "" without a row.</summary>
    Public Shared Function Cell(ByVal g As DataGridView, ByVal column As String) As String
        If g.CurrentRow Is Nothing OrElse g.CurrentRow.DataBoundItem Is Nothing Then Return ""
        Return CType(g.CurrentRow.DataBoundItem, DataRowView)(column).ToString.Trim
    End Function
End Class
