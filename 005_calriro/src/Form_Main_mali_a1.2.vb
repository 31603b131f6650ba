' Sends an accounting voucher to an external service for one fiscal-year unit, after a series of
' early exits. The sub checks NoeMali, the connection and a company-level opt-out flag, then takes
' the calendar year from the current fiscal year's start date. When asked to, it forwards the
' voucher to Form_ٍErsal.ErsalKol2Fensaro and records success in the shared TestSabt flag,
' swallowing any errors.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Fensaro.ClsFunction
Imports Janus.Data
Imports System.Linq
Imports System.Data.OleDb
Imports System.Drawing.Printing

Imports Newtonsoft.Json


Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NoeEsrsal decides whether the send step runs at all; with False the sub only refreshes
    ''' salmali.
    ''' </summary>
    Sub ersalsamanekeshvar(ByVal mysanad As MyDetailSanad, ByVal NoeEsrsal As Boolean)
        Try
            If NoeMali <> 3 Then
                Exit Sub
            End If

            If IsConnectionAvailable() = False Then
                Exit Sub
            End If
            Dim tablecab = New DataTable
            ' ''''''''''''''cab sanad 
            tablecab = objDbfunctions.FunQry_sys("select AdamersalSamaneDeh  from shercat where AdamersalSamaneDeh='1'  ", ClsFunction.DataType.DataTable)
            ' Any shercat row with AdamersalSamaneDeh set to '1' stops all sending.
            If tablecab.Rows.Count > 0 Then Exit Sub
            Dim tablebody = New DataTable
            '''''''''''''body sanad
            tablebody = objDbfunctions.FunQry("SELECT        SUBSTRING(shoro, 1, 4) AS Expr1  FROM            sal_mali   where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If tablebody.Rows.Count > 0 Then
                ' Val reads the four-character year prefix, so a start date of 1402/01/01 gives
                ' 1402; with no matching row salmali keeps its earlier value.
                salmali = Val(tablebody.Rows(0).Item(0).ToString)
            End If
            Try
                If NoeEsrsal = True Then

                    Dim tablebo3 = New DataTable
                    ' Only checks that at least one unsent voucher (ErsalFensaro=0) exists for
                    ' the same unit, in a fiscal year lying between salmali/01/01 and
                    ' salmali/12/30.
                    tablebo3 = objDbfunctions.FunQry(" SELECT  top(1) salmali  FROM           sanad1 where  ErsalFensaro=0   and sanad1.salmali in (select  code  from sal_mali where (shoro>='" & salmali & "/01/01' and payan<='" & salmali & "/12/30')  and  code_a=sanad1.code_a  and code_sh=sanad1.code_sh and code_b=sanad1.code_b and code_da=sanad1.code_da and code_dy=sanad1.code_dy)  ", DataType.DataTable)

                    If tablebo3.Rows.Count > 0 Then


                        If Form_ٍErsal.ErsalKol2Fensaro(mysanad) = True Then
                            ' TestSabt is only set to True here and is never reset in this sub.
                            TestSabt = True
                        End If
                    End If
                End If

            Catch ex As Exception

            End Try

            ' Normal completion leaves here, so ErsalFensaro below runs only when the outer Try
            ' raises an exception.
            Exit Sub

        Catch ex As Exception

        End Try
        ''''''''''''''''''esrsal sanad
        ErsalFensaro()

    End Sub
End Class
