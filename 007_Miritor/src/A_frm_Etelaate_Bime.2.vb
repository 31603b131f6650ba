' Finds the next free workplace code for the current set_data key: it reads the largest
' code_kargah in p_kargah, adds one, and returns 0 once the result would pass four digits.
Imports System.Data.Odbc
Imports Janus.Windows.GridEX
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    Private Function max_code_kargah() As Integer
        ' Each key value has its single quotes doubled so it stays inside its SQL literal; the
        ' shared dt field is overwritten.
        dt = objDbfunctions.FunQry("SELECT max(code_kargah) as [max] FROM p_kargah  where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Dim max As Integer
        If dt.Rows.Count > 0 Then
            ' MAX over no matching rows still returns one NULL row, and Val of its empty text
            ' gives 0, so the first code is 1; a stored 41 gives 42.
            max = CInt(Val(dt.Rows(0).Item(0).ToString()) + 1)
        Else
            max = 1
        End If
        ' A stored 9999 would give 10000, so 0 is returned instead.
        If max > 9999 Then
            max = 0
        End If
        Return max
    End Function

End Class
