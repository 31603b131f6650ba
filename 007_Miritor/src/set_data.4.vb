Partial Public Class set_data
    Public Shared id_salmali As Integer
    Public Shared code_da As String
    Public Shared code_sh As String
    Public Shared code_a As String
    Public Shared code_b As String
    Public Shared code_dy As String
    Public Shared Function setSalmali(ByVal DateSal) As Integer
        Dim dt As New DataTable
        ' Only the first four characters of shoro are compared with DateSal as text. Single quotes
        ' are doubled so each value stays inside its SQL string literal.
        dt = objDbfunctions.FunQry(" SELECT code,name " & _
                                   " FROM p_sal_mali " & _
                                   "  where substring(shoro,1,4)='" & Replace(CStr(DateSal), "'", "''") & "' and code_a='" & Replace(set_data.code_a, "'", "''") & "' " & _
                                   " and code_sh='" & Replace(set_data.code_sh, "'", "''") & "'" & _
                                   " and code_b='" & Replace(set_data.code_b, "'", "''") & "'" & _
                                   " and code_da='" & Replace(set_data.code_da, "'", "''") & "'" & _
                                   " and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' With no match, id_salmali keeps its previous value.
        If dt.Rows.Count > 0 Then
            ' Only the first matching row is used. Val yields 0 for a non-numeric code.
            id_salmali = Val(dt.Rows(0).Item(0).ToString())
        End If


    End Function
   
End Class
