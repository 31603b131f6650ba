' Holds the controls of a Windows form and handles input and lookups for records in the
' factor_kharid1 table. Key handlers let only digits and backspace into several text boxes, and
' TextBox2 is reformatted as a slash-separated number while the user types. Two functions query
' factor_kharid1 through the shared connection Form_voroda.con and read the largest and smallest
' code_f among rows whose salmali equals codesalmali. With no matching rows, both functions fall
' back to 1.
Partial Public Class Form_factor_kharid_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents on these fields is what lets Handles clauses bind the form's event handlers to
    ''' the controls.
    ''' </summary>
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents تعریفانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents تعریفکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' When the whole text is selected and a digit is typed, the box is emptied first, so the
        ' digit replaces the old value.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And IsNumeric(e.KeyChar) = True Then TextBox1.Clear()
        ' Any key other than backspace for which IsNumeric is false has its character blanked, so
        ' it never reaches TextBox1.
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Shared by TextBox6 and TextBox7; it filters keys the same way as TextBox1 but never clears a
    ''' selection.
    ''' </summary>
    Private Sub TextBox1_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextBox7.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Slashes are removed, Val reads the digits as a number, and the mask inserts slashes from
        ' the right. For example, 14020101 becomes 1402/01/01. Reassigning Text raises this event
        ' again, but reformatting an already formatted value yields the same string.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Setting Text moves the caret, so it is put back at the end to let typing continue.
        TextBox2.SelectionStart = Len(TextBox2.Text)

    End Sub
    ''' <summary>
    ''' Returns one more than the highest code_f for the current codesalmali. Codes 1 to 7 give 8,
    ''' and a value with no rows gives 1.
    ''' </summary>
    Private Function max_code() As Integer
        Dim DA1 As New SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        DA1.SelectCommand = New SqlClient.SqlCommand

        With DA1.SelectCommand
            .Connection = Form_voroda.con
            .CommandText = "SELECT max(code_f) as [max] FROM  factor_kharid1  where salmali=@salmali"
            ' Appending "" turns a Nothing codesalmali into an empty string, so the parameter
            ' always has a value.
            .Parameters.AddWithValue("@salmali", codesalmali & "")
            .CommandType = CommandType.Text
        End With

        ' The DataAdapter opens the connection if it is closed and returns it to that state after
        ' Fill.
        DA1.Fill(DS, "factor_kh1")


        ' An aggregate query always returns exactly one row, so Rows(0) exists. MAX over no rows
        ' is NULL, which the DBNull check catches.
        If IsDBNull(DS.Tables("factor_kh1").Rows(0).Item(0)) = False Then
            max_code = DS.Tables("factor_kh1").Rows(0).Item(0) + 1
        Else
            max_code = 1
        End If

        DS = Nothing
    End Function

    ''' <summary>
    ''' Returns the lowest code_f for the current codesalmali, or 1 when it has no rows. It is built
    ''' the same way as max_code, but without the +1.
    ''' </summary>
    Private Function min_code() As Integer
        Dim DA1 As New SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        DA1.SelectCommand = New SqlClient.SqlCommand

        With DA1.SelectCommand
            .Connection = Form_voroda.con
            .CommandText = "SELECT min(code_f) as [min] FROM  factor_kharid1  where salmali=@salmali"
            .Parameters.AddWithValue("@salmali", codesalmali & "")
            .CommandType = CommandType.Text
        End With

        DA1.Fill(DS, "factor_kh1")


        If IsDBNull(DS.Tables("factor_kh1").Rows(0).Item(0)) = False Then
            min_code = DS.Tables("factor_kh1").Rows(0).Item(0)
        Else
            min_code = 1
        End If

        DS = Nothing
    End Function
End Class
