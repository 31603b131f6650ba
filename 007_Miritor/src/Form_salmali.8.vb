' Manages sal_mali rows that are scoped by five public key codes set on the form. Saving goes
' through sabt. del first checks that the code typed in TextBoxX1 exists under those keys, then
' deletes it via del_salmali, reloads with db_show and resets with new1. When the last sal_mali
' row of that key set is gone, the matching bank, shobe and amzakonadegan rows are deleted too.
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Dim dtab As DataTable
    ''' <summary>
    ''' The five code fields must be set before del runs, because every query in it filters on all
    ''' of them.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
  
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Call sabt()
    End Sub
   
    Private Sub del()
        ' A blank or whitespace-only code stops here and returns focus to the box.
        If (Trim(CType(TextBoxX1, TextBox).Text) = "") Then
            CType(TextBoxX1, TextBox).Focus()
            Exit Sub

        End If
        dtab = objDbfunctions.FunQry("SELECT code from sal_mali  where code ='" + Replace(Trim(CType(TextBoxX1, TextBox).Text), "'", "''") + "'and code_a='" & sqlText(code_a) & "'  and code_sh='" & sqlText(code_sh) & "' and code_b='" & sqlText(code_b) & "' and code_da='" & sqlText(code_da) & "' and code_dy='" & sqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
        ' A code not found under these keys deletes nothing.
        If (dtab.Rows.Count < 1) Then CType(TextBoxX1, TextBox).Focus() : Exit Sub
        Call del_salmali()
        Call db_show()
        Call new1()
        ' This runs after the deletion, so an empty result means that row was the last one in this
        ' key set.
        dtab = objDbfunctions.FunQry("SELECT code from sal_mali  where  code_a='" & sqlText(code_a) & "'  and code_sh='" & sqlText(code_sh) & "' and code_b='" & sqlText(code_b) & "' and code_da='" & sqlText(code_da) & "' and code_dy='" & sqlText(code_dy) & "'", ClsFunction.DataType.DataTable)

        If (dtab.Rows.Count < 1) Then

            objDbfunctions.FunQry(" delete from bank where  code_a='" & sqlText(code_a) & "'  and code_sh='" & sqlText(code_sh) & "' and code_b='" & sqlText(code_b) & "' and code_da='" & sqlText(code_da) & "' and code_dy='" & sqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from shobe where  code_a='" & sqlText(code_a) & "'  and code_sh='" & sqlText(code_sh) & "' and code_b='" & sqlText(code_b) & "' and code_da='" & sqlText(code_da) & "' and code_dy='" & sqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from amzakonadegan where  code_a='" & sqlText(code_a) & "'  and code_sh='" & sqlText(code_sh) & "' and code_b='" & sqlText(code_b) & "' and code_da='" & sqlText(code_da) & "' and code_dy='" & sqlText(code_dy) & "'", ClsFunction.DataType.DataTable)

        End If
    End Sub 


End Class
