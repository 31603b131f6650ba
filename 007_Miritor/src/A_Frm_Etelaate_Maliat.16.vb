' Computes the next attachment number for a record by reading the highest existing code_peyvast
' that matches the given keys and adding one.
Imports Miritor.ClsFunction
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form


    Public Function max_code_peyvast(ByVal code As Integer, ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String) As Integer
        ' Single quotes in the string keys are doubled so they stay inside the SQL literals.
        dt = objDbfunctions.FunQry("SELECT max(code_peyvast) as [max] FROM p_jadval_peyvastmaliat where  code_makhfi = '" & code & "'   and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'   ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' MAX over no matching rows gives NULL, which Val reads as 0, so the result is 1; a
            ' stored maximum of 41 gives 42.
            max_code_peyvast = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_peyvast = 1
        End If

        ' Values above 999999999 return 0.
        If max_code_peyvast > 999999999 Then max_code_peyvast = 0
    End Function


End Class
