' Decides whether the current rights judgement can still be edited, and measures the days between
' Persian calendar dates. set_sabt looks up the stored row for sh_hokm and the set_data codes,
' counting only rows with a nonzero mablag or a non-empty date_ejra. A saved row with sabt or flag
' set locks the grid. It also swaps which toolbar buttons are enabled. ShamsiDateDiff stands
' alone.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Globalization
Imports Microsoft.Office.Interop
Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form

#Region "Sabt"

    Private Sub set_sabt()
        Dim dt As New DataTable
        ' Quotes in sh_hokm are doubled so the text literal stays intact. Only the first returned
        ' row is examined below.
        dt = objDbfunctions.FunQry("SELECT sabt,flag  from p_Ev_Ahkam_Hogog where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and (mablag <>'0' or date_ejra<>'')      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then


            ' Either sabt or flag being true is enough to lock. Locking enables only
            ' ToolStripButton9 and printing.
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then


                DataGridView1.ReadOnly = True
                ToolStripButton8.Enabled = False
                ToolStripButton10.Enabled = False
                ToolStripButton13.Enabled = False
                ToolStripButton9.Enabled = True
                PrintToolStripButton.Enabled = True
            Else
                ' Column 0 stays read-only while columns 1 and 2 become editable.
                DataGridView1.ReadOnly = False
                DataGridView1.Columns(0).ReadOnly = True
                DataGridView1.Columns(1).ReadOnly = False
                DataGridView1.Columns(2).ReadOnly = False
                ToolStripButton8.Enabled = True
                ToolStripButton10.Enabled = True
                ToolStripButton13.Enabled = True
                ToolStripButton9.Enabled = False
                PrintToolStripButton.Enabled = False
            End If
        Else
            ' With no matching row the form behaves exactly as an unlocked record.
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = False
            DataGridView1.Columns(2).ReadOnly = False
            ToolStripButton8.Enabled = True
            ToolStripButton10.Enabled = True
            ToolStripButton13.Enabled = True
            ToolStripButton9.Enabled = False
            PrintToolStripButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each date must have three numeric parts in year, month, day order, or the indexing or
    ''' conversion throws.
    ''' </summary>
    Public Function ShamsiDateDiff(ByVal Date1 As String, ByVal Date2 As String, Optional ByVal Seperator As String = "/") As Integer
        Dim perCult As New PersianCalendar()
        Dim arrDate1() As String = Date1.Split(Seperator), arrShamsiDate2() As String = Date2.Split(Seperator)
        Dim d1 As DateTime = perCult.ToDateTime(arrDate1(0), arrDate1(1), arrDate1(2), 0, 0, 0, 0)
        Dim d2 As DateTime = perCult.ToDateTime(arrShamsiDate2(0), arrShamsiDate2(1), arrShamsiDate2(2), 0, 0, 0, 0)
        ' Both dates are at midnight, so the result is whole days, negative when Date2 is earlier.
        ' For example, 1400/01/01 to 1400/01/10 gives 9.
        Return DateDiff(DateInterval.Day, d1, d2)
    End Function
#End Region

End Class
