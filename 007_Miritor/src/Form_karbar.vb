''' <summary>
''' Shows the code and name of User_Sys rows, except codes 110 and 100, in a grid that narrows as
''' the user types in either text box, and lets one row be picked. The s1 and s2 fields hold WHERE
''' fragments that db_show appends to the query. Each TextChanged handler clears the other fragment,
''' so at most one filter applies at a time. Shown resets everything and loads the full list.
''' Double-click or Enter in the grid calls entakab, which copies the row into Form_amalkard_karbar
''' when that form is visible, and then the form closes.
''' </summary>
Public Class Form_karbar
    ''' <summary>
    ''' Code filter fragment, or empty when TextBox1 is blank.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' Name filter fragment, or empty when TextBox2 is blank.
    ''' </summary>
    Dim s2 As String
    Private Sub Form_karbar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub db_show()
        Dim dt As New DataTable

        ' Each fragment begins with " and " so it extends the WHERE clause; typing 12 yields
        ' "...code<>'100'  and code like '%12%' order by code".
        dt = objDbfunctions.FunQry_sys("select code ,name from User_Sys where code<>'110' and code<>'100' " & s1 & s2 & " order by code", ClsFunction.DataType.DataTable)

        DataGridView1.DataSource = Nothing
        ' Turning auto-generation off keeps the designer's columns, which are then bound by
        ' position, so the grid needs at least two columns in code, name order.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Return Then
            ' Guarded because CurrentRow is Nothing when the filter matches no rows.
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = (DataGridView1)
                DataGridView1.CurrentRow.Selected = True
            End If
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If
        If e.KeyCode = Keys.Return Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = (DataGridView1)
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Any character that is not a digit or backspace is replaced by Chr(0), so the box holds
        ' digits only.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakab()
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Right Then
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2

            End If
        Catch ex As Exception

        End Try

        ' Enter picks the current row only when the grid has rows.
        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 Then
            entakab()
            Me.Close()
        End If
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2

            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub entakab()
        If DataGridView1.Rows.Count > 0 Then
            If (Form_amalkard_karbar.Visible) Then

                ' Val drops leading zeros, so a code of "0012" is written as 12.
                Form_amalkard_karbar.TextBox1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_amalkard_karbar.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

            End If
            Me.Close()
        End If
    End Sub

    Private Sub Form_karbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Clear()
        TextBox2.Clear()
        s1 = ""
        s2 = ""
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        db_show()
        ' An empty result makes Rows(0) throw, which the empty Catch absorbs, leaving focus unset.
        Try
            Me.ActiveControl = (DataGridView1)
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        s2 = ""
        If Trim(TextBox1.Text) <> "" Then
            ' Val turns the text into a number, so "007" filters as '%7%'.
            s1 = " and code like '%" & Val(TextBox1.Text) & "%'"
        Else
            s1 = ""
        End If
        db_show()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        s1 = ""
        If Trim(TextBox2.Text) <> "" Then
            ' Single quotes are doubled so a name containing one stays inside the SQL literal.
            s2 = " and name like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%'"
        Else
            s2 = ""
        End If
        db_show()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        ' Clearing the other box raises its TextChanged, which resets both fragments and reloads
        ' the full list before typing here narrows it.
        TextBox1.Clear()
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub
End Class
