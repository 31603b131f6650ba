' Forwards the fiscal-year id and five organisation codes to Fensaro.set_data, so reads and writes
' here share that one store. setSalmali finds the fiscal year in p_sal_mali whose shoro starts
' with the given year and whose codes equal all five current ones, then stores its code in
' id_salmali. The codes should therefore be set before setSalmali is called.
Partial Public Class set_data
    ' The chosen fiscal year and organisation are the session's own (Fensaro.set_data), which the
    ' forms that import Fensaro read under the same names.
    Public Shared Property id_salmali As Integer
        Get
            Return Fensaro.set_data.id_salmali
        End Get
        Set(ByVal value As Integer)
            Fensaro.set_data.id_salmali = value
        End Set
    End Property
    Public Shared Property code_da As String
        Get
            Return Fensaro.set_data.code_da
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.code_da = value
        End Set
    End Property
    Public Shared Property code_sh As String
        Get
            Return Fensaro.set_data.code_sh
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.code_sh = value
        End Set
    End Property
    Public Shared Property code_a As String
        Get
            Return Fensaro.set_data.code_a
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.code_a = value
        End Set
    End Property
    Public Shared Property code_b As String
        Get
            Return Fensaro.set_data.code_b
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.code_b = value
        End Set
    End Property
    Public Shared Property code_dy As String
        Get
            Return Fensaro.set_data.code_dy
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.code_dy = value
        End Set
    End Property
    Public Shared Function setSalmali(ByVal DateSal) As Integer
        Dim dt As New DataTable
        ' Each value becomes text with single quotes doubled so it stays inside its SQL literal;
        ' for DateSal 1402 only rows whose shoro begins with 1402 match.
        dt = objDbfunctions.FunQry(" SELECT code,name " & _
                                   " FROM p_sal_mali " & _
                                   "  where substring(shoro,1,4)='" & Replace(CStr(DateSal), "'", "''") & "' and code_a='" & Replace(set_data.code_a, "'", "''") & "' " & _
                                   " and code_sh='" & Replace(set_data.code_sh, "'", "''") & "'" & _
                                   " and code_b='" & Replace(set_data.code_b, "'", "''") & "'" & _
                                   " and code_da='" & Replace(set_data.code_da, "'", "''") & "'" & _
                                   " and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' With no matching row, id_salmali keeps whatever value it held before.
        If dt.Rows.Count > 0 Then
            ' Only the first row counts if several match; Val reads the leading number of the code
            ' column, giving 0 if there is none, and the result is stored as an Integer.
            id_salmali = Val(dt.Rows(0).Item(0).ToString())
        End If


    End Function
   
End Class
