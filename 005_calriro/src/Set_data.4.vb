' Option Compare Text makes string comparisons in this file ignore case. The method remaps the
' revenue codes on nagde_vagozari_bank rows from one fiscal year to the next. For each row it
' finds last year's code_h, maps it from code98 to code99 through an Excel sheet, and reads the
' current year's code parts for that code. It gathers one UPDATE per matched row and runs them all
' together at the end.
Option Compare Text

Imports Fensaro
Imports System.Data.OleDb
Imports System.Data
Imports TextboxX_fensaroAll

Partial Public Class set_data

    Public Shared Sub setcodedaramad99shahrdari()
        Exit Sub
        Dim sqlRead1, sqlu As String
        Dim s, s1 As DataTable
        Dim chk900499 As Boolean
        If chk900499 = True Then
            For i As Integer = 0 To s1.Rows.Count - 1
                Try
                    ' Gets the code_h for the row's five code parts in the prior fiscal year
                    ' (Val(id_salmali) - 1), matched on the same code_a, code_sh, code_b, code_da
                    ' and code_dy keys.
                    sqlRead1 = objDbfunctions.FunQry(" select code_h from code_hasab where  code_g='" & Trim(s1.Rows(i)("code_g_daramad").ToString) & "' and  code_k='" & Trim(s1.Rows(i)("code_k_daramad").ToString) & "' and  code_m='" & Trim(s1.Rows(i)("code_m_daramad").ToString) & "' and  code_t='" & Trim(s1.Rows(i)("code_t_daramad").ToString) & "' and  code_t2='" & Trim(s1.Rows(i)("code_t2_daramad").ToString) & "'  and  salmali='" & (Val(id_salmali) - 1) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.String).ToString
                    ' HDR=YES takes the sheet's column names from its first row, and IMEX=1 reads
                    ' mixed-type columns as text.
                    Dim constr1998 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & buffer & "\Sha139998.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                    Dim dt98 As DataTable = New DataTable()
                    Dim objda98 As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter("Select code99,code98 From [daramad$]   ", constr1998)
                    Try
                        ' If Fill fails, dt98 stays empty and the row finds no match.
                        objda98.Fill(dt98)
                    Catch ex As Exception
                    End Try
                    ' The value is not quoted, so code98 is compared as a bare literal. If the
                    ' filter fails, the outer Catch skips the row.
                    dt98.DefaultView.RowFilter = " code98=" & sqlRead1.Trim & ""
                    If dt98.DefaultView.Count > 0 Then
                        ' Takes the first matching code99 as a group-7 code_h for the current year
                        ' and fetches its five parts.
                        s = objDbfunctions.FunQry("SELECT code_g ,code_k,code_m,code_t,code_t2 from code_hasab where code_g=7 and code_h='" & Trim(dt98.DefaultView(0)(0).ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If s.Rows.Count > 0 Then
                            ' The WHERE clause reads s1 columns 1 to 6 by position, so they must
                            ' be id and then the five old code parts.
                            sqlu = sqlu & " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad='" & Trim(s.Rows(0)(0).ToString) & "', code_k_daramad='" & Trim(s.Rows(0)(1).ToString) & "', code_m_daramad='" & Trim(s.Rows(0)(2).ToString) & "', code_t_daramad='" & Trim(s.Rows(0)(3).ToString) & "', code_t2_daramad='" & Trim(s.Rows(0)(4).ToString) & "'   where id='" & Trim(s1.Rows(i)(1).ToString) & "' and  code_g_daramad='" & Trim(s1.Rows(i)(2).ToString) & "' and code_k_daramad='" & Trim(s1.Rows(i)(3).ToString) & "' and  code_m_daramad='" & Trim(s1.Rows(i)(4).ToString) & "' and code_t_daramad='" & Trim(s1.Rows(i)(5).ToString) & "'  and code_t2_daramad='" & Trim(s1.Rows(i)(6).ToString) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
        ' The batch runs once after the loop, and nothing is sent if no row matched.
        If sqlu <> "" Then
            objDbfunctions.FunQry(sqlu, ClsFunction.DataType.DataTable)
        End If
    End Sub
End Class
