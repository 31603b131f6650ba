' On load, the form queries the database using id_salmali and five account code fields. A match in
' sanad1 shows an error and closes the form, and a match in samat sets SabtSanadN. F12 and F2 set
' sabt_new before calling sabt or new_sabt, and Escape closes the form.
Partial Public Class Form_sabt_sanada
    ''' <summary>
    ''' Reset to False on each load and set True only when samat returns a matching row.
    ''' </summary>
    Dim SabtSanadN As Boolean
    Dim sabt_new As Boolean

    Private Sub Form_sabt_sanada_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            sabt_new = False
            sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            sabt_new = True
            new_sabt()

        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
    End Sub

    Private Sub Form_sabt_sanada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt_bastan As DataTable
        Dim dt_samat As DataTable
        ' Each value has its single quotes doubled before going into the SQL text, and id_salmali
        ' is passed through CStr first.
        dt_bastan = objDbfunctions.FunQry("select  * from  sanad1 where  (noe='1' or  noe='2') AND salmali='" & Replace(CStr(id_salmali), "'", "''") & "'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        ' Any matching sanad1 row with noe 1 or 2 triggers the error.
        If dt_bastan.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
        End If
        SabtSanadN = False
        ' This lookup matches the same five code fields as the sanad1 query but does not filter on
        ' salmali.
        dt_samat = objDbfunctions.FunQry(" select SabtSanadN  from  samat where SabtSanadN='1' and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt_samat.Rows.Count > 0 Then SabtSanadN = True
    End Sub
End Class
