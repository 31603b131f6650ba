' Looks up names while the user types codes on this invoice report form. A group code in TextBox7
' or TextBox34 is looked up in groh_kala and its name shown beside it. A group code plus item code
' pair is looked up in kala. Changing a group code clears its item code box; if that box held
' text, its TextChanged handler runs and the item name is looked up again. Every query uses the
' shared connection Form_voroda.con and filters on codesalmali.
Imports mivirel.modPublic
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form_gozaresh_factora
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses below hook these boxes' TextChanged events.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        ' Copies on every change, so TextBox10 always matches TextBox12.
        TextBox10.Text = TextBox12.Text
    End Sub

    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged
        ' Strips any slashes, keeps the leading number that Val reads, and reinserts the
        ' separators; for example, typing 14020315 becomes 1402/03/15. The assignment raises
        ' TextChanged once more, but the second pass gives the same text, so it stops there.
        TextBox29.Text = Format(Val(Replace(TextBox29.Text, "/", "")), "####/##/##")
        ' Setting Text moves the caret to the start, so it is put back at the end to let typing go
        ' on.
        TextBox29.SelectionStart = Len(TextBox29.Text)
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Dim sda As New SqlDataAdapter
        Dim ds As New DataSet
        sda.SelectCommand = New SqlCommand
        sda.SelectCommand.Connection = Form_voroda.con
        ' Only the first matching row is used, and no match blanks the name box.
        sda.SelectCommand.CommandText = "SELECT name FROM groh_kala  where code=@code and salmali=@salmali"
        sda.SelectCommand.Parameters.AddWithValue("@code", TextBox7.Text)
        sda.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        sda.SelectCommand.CommandType = CommandType.Text
        sda.Fill(ds, "groh_kala1")
        If ds.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox43.Text = ds.Tables("groh_kala1").Rows(0)(0)
        Else
            TextBox43.Text = ""
        End If
        ds = Nothing
        ' An old item code may not belong to the new group, so it is cleared.
        TextBox8.Clear()
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Dim sda As New SqlDataAdapter
        Dim ds As New DataSet
        sda.SelectCommand = New SqlCommand
        sda.SelectCommand.Connection = Form_voroda.con
        ' The item is keyed by both the group code in TextBox7 and the item code in TextBox8, so
        ' the lookup depends on both boxes.
        sda.SelectCommand.CommandText = "SELECT name2 FROM kala  where code1=@code1 and   code2=@code2 and salmali=@salmali"
        sda.SelectCommand.Parameters.AddWithValue("@code1", TextBox7.Text)
        sda.SelectCommand.Parameters.AddWithValue("@code2", TextBox8.Text)
        sda.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        sda.SelectCommand.CommandType = CommandType.Text
        sda.Fill(ds, "groh_kala1")
        If ds.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox44.Text = ds.Tables("groh_kala1").Rows(0)(0)
        Else
            TextBox44.Text = ""
        End If
        ds = Nothing
    End Sub

    Private Sub TextBox33_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox33.TextChanged
        Dim sda As New SqlDataAdapter
        Dim ds As New DataSet
        sda.SelectCommand = New SqlCommand
        sda.SelectCommand.Connection = Form_voroda.con
        sda.SelectCommand.CommandText = "SELECT name2 FROM kala  where code1=@code1 and   code2=@code2 and salmali=@salmali"
        ' Second group and item pair: TextBox34 holds the group, TextBox33 the item, and the name
        ' goes to TextBox48.
        sda.SelectCommand.Parameters.AddWithValue("@code1", TextBox34.Text)
        sda.SelectCommand.Parameters.AddWithValue("@code2", TextBox33.Text)
        sda.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        sda.SelectCommand.CommandType = CommandType.Text
        sda.Fill(ds, "groh_kala1")
        If ds.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox48.Text = ds.Tables("groh_kala1").Rows(0)(0)
        Else
            TextBox48.Text = ""
        End If
        ds = Nothing
    End Sub

    Private Sub TextBox34_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox34.TextChanged
        Dim sda As New SqlDataAdapter
        Dim ds As New DataSet
        sda.SelectCommand = New SqlCommand
        sda.SelectCommand.Connection = Form_voroda.con
        sda.SelectCommand.CommandText = "SELECT name FROM groh_kala  where code=@code and salmali=@salmali"
        sda.SelectCommand.Parameters.AddWithValue("@code", TextBox34.Text)
        sda.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        sda.SelectCommand.CommandType = CommandType.Text
        sda.Fill(ds, "groh_kala1")
        If ds.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox47.Text = ds.Tables("groh_kala1").Rows(0)(0)
        Else
            TextBox47.Text = ""
        End If
        ' Clears the second item code when its group changes, as is done for TextBox8 above.
        TextBox33.Clear()
    End Sub
End Class
