' Looks up names for a two-part code typed into the form. The first code finds a group name in
' groh_kala, and the first and second codes together find an item name in kala. Both lookups are
' filtered by codesalmali and use the shared Form_voroda.con connection. Each lookup copies its
' code into another text box. Changing the first code clears the second, which runs the item
' lookup again.
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

Partial Public Class Form_gozaresh_factora
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    Private con As SqlConnection
    Public kala As Integer
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

        Dim datadapt As New SqlDataAdapter
        Dim dataadapt_set As New DataSet
        datadapt.SelectCommand = New SqlCommand
        datadapt.SelectCommand.Connection = Form_voroda.con
        datadapt.SelectCommand.CommandText = "SELECT name FROM groh_kala  where code=@code and salmali=@salmali"
        datadapt.SelectCommand.Parameters.AddWithValue("@code", TextBox5.Text)
        ' If sends an empty string when codesalmali is Nothing, so salmali is compared with ""
        ' rather than given Nothing.
        datadapt.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        datadapt.SelectCommand.CommandType = CommandType.Text
        datadapt.Fill(dataadapt_set, "groh_kala1")

        ' Only the first matching row is used, and no match blanks the group name box.
        If dataadapt_set.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox41.Text = dataadapt_set.Tables("groh_kala1").Rows(0).Item(0)
        Else
            TextBox41.Text = ""
        End If
        dataadapt_set = Nothing
        TextBox7.Text = TextBox5.Text
        ' If TextBox6 held text, clearing it raises TextBox6.TextChanged, which looks up the item
        ' name again with an empty second code.
        TextBox6.Clear()


    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

        Dim datadapt As New SqlDataAdapter
        Dim dataadapt_set As New DataSet
        datadapt.SelectCommand = New SqlCommand
        datadapt.SelectCommand.Connection = Form_voroda.con
        datadapt.SelectCommand.CommandText = "SELECT name2 FROM kala  where code1=@code1 and   code2=@code2 and salmali=@salmali"
        ' An item is keyed by both codes, so this result also depends on TextBox5. For example,
        ' codes 12 and 3 match only a kala row with code1 12 and code2 3.
        datadapt.SelectCommand.Parameters.AddWithValue("@code1", TextBox5.Text)
        datadapt.SelectCommand.Parameters.AddWithValue("@code2", TextBox6.Text)
        datadapt.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        datadapt.SelectCommand.CommandType = CommandType.Text
        datadapt.Fill(dataadapt_set, "groh_kala1")

        If dataadapt_set.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox42.Text = dataadapt_set.Tables("groh_kala1").Rows(0).Item(0)
        Else
            TextBox42.Text = ""
        End If
        dataadapt_set = Nothing
        TextBox8.Text = TextBox6.Text
    End Sub

End Class
