' Computes the next free code for a new record by taking the current maximum from a database table
' and adding one, and both functions overwrite the form's shared dt field with their query result.
Partial Public Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll

    Private Function max_code_morakhasi() As Integer
        ' Val turns the returned maximum into a number before one is added, so a stored maximum of
        ' 41 yields 42.
        dt = objDbfunctions.FunQry("SELECT max(code_morakhasi) as [max] FROM p_av_moarefi_morakhasi ", ClsFunction.DataType.DataTable)
        Dim max_int As Integer
        If dt.Rows.Count > 0 Then
            max_int = CInt(Val(dt.Rows(0)(0).ToString) + 1)
        Else
            max_int = 1
        End If
        If max_int > Int32.MaxValue Then
            max_int = 0
        End If
        Return max_int
    End Function
    Private Function max_code_khososiat() As Integer
        ' The maximum is filtered by the code typed in TextboxX_chekadAll1, so numbering runs
        ' separately for each such code.
        dt = objDbfunctions.FunQry("SELECT max(code_khososiat) as [max] FROM p_av_morakhasi_khososiat where code_morakhasi='" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
        Dim max_int As Integer
        If dt.Rows.Count > 0 Then
            max_int = CInt(Val(dt.Rows(0)(0).ToString) + 1)
        Else
            max_int = 1
        End If
        If max_int > Int32.MaxValue Then
            max_int = 0
        End If
        Return max_int
    End Function
End Class
