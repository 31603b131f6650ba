' When the form is first shown, this handler prepares it for the current area and fiscal-year keys
' held in code_a, code_sh, code_b, code_da, code_dy and id_salmali. It reads the year from
' sal_mali, writes it into the grid headers, fills the grid through dg_show, then reads the date
' and sabt flag that budje_date stores for the mode named in noe_form. A set flag locks
' SaveToolStripButton and enables ToolStripButton1; otherwise the reverse holds. It ends by
' styling rows, clearing flag and calling set_jammablag.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports ADODB
Imports calriro.CheckBx
Imports DevComponents.DotNetBar
Imports Newtonsoft.Json
Imports Bravara
Imports Miritor.Class_Salary_absence
Imports mivirel.Class_Anbar

Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    Private Sub Form_Budget_Pishnahadi_Daramad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LabelX28.Text = ArgaBe
        Dim st As DataGridViewCellStyle
        Dim DataStatus As New DataTable

        DataStatus = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & code_a _
                                   & "'  and code_sh='" & code_sh _
                                   & "' and code_b='" & code_b _
                                   & "' and code_da='" & code_da _
                                   & "' and code_dy='" & code_dy _
                                   & "' and code=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        ' The year is the first four characters of shoro, so a stored "2023/03/21" gives Mid =
        ' "2023" and Val = 2023; if no row matches, sal keeps whatever value it already had.
        If DataStatus.Rows.Count > 0 Then sal = Val(Mid(DataStatus.Rows(0)(0).ToString, 1, 4))

        ' Column 4 shows the bare year, while column 2 gets a mode-specific caption below.
        Me.DataGridView1.Columns(4).HeaderText = sal.ToString
        dg_show()
        ' Start unlocked: saving enabled and ToolStripButton1 disabled, unless the budje_date flag
        ' read below turns this around.
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False


        ' Each mode reads its own pair of budje_date columns (date first, flag second), so the
        ' shared code at 77 can read by position.
        If noe_form = "Budget_Pishnahadi" Then
            DataStatus = objDbfunctions.FunQry("select date_pishnahadi,sabt_pishnahadi from budje_date where code_a='" & code_a _
                                       & "'  and code_sh='" & code_sh _
                                       & "' and code_b='" & code_b _
                                       & "' and code_da='" & code_da _
                                       & "' and code_dy='" & code_dy _
                                       & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            Me.DataGridView1.Columns(2).HeaderText = "بودجه پیشنهادی " & sal.ToString

        End If
        If noe_form = "Budget_Mosavab" Then
            DataStatus = objDbfunctions.FunQry("select date_mosavab,sabt_mosavab from budje_date where code_a='" & code_a _
                                       & "'  and code_sh='" & code_sh _
                                       & "' and code_b='" & code_b _
                                       & "' and code_da='" & code_da _
                                       & "' and code_dy='" & code_dy _
                                       & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            Me.DataGridView1.Columns(2).HeaderText = "بودجه مصوب " & sal.ToString

        End If
        If noe_form = "Budget_Motamem_p" Then
            DataStatus = objDbfunctions.FunQry("select date_motamem_P,sabt_motamem_P from budje_date where code_a='" & code_a _
                                       & "'  and code_sh='" & code_sh _
                                       & "' and code_b='" & code_b _
                                       & "' and code_da='" & code_da _
                                       & "' and code_dy='" & code_dy _
                                       & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            Me.DataGridView1.Columns(2).HeaderText = "اصلاح و متمم پیشنهادی بودجه " & sal.ToString
            ' Only this mode relabels column 9 as well.
            Me.DataGridView1.Columns(9).HeaderText = "عملکرد " & sal.ToString
        End If

        If noe_form = "Budget_Motamem" Then
            DataStatus = objDbfunctions.FunQry("select date_motamem,sabt_motamem from budje_date where code_a='" & code_a _
                                       & "'  and code_sh='" & code_sh _
                                       & "' and code_b='" & code_b _
                                       & "' and code_da='" & code_da _
                                       & "' and code_dy='" & code_dy _
                                       & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            Me.DataGridView1.Columns(2).HeaderText = "متمم مصوب " & sal.ToString

        End If
        ' DataStatus holds whichever mode query ran last, and column 0 is the date while column 1
        ' is the flag.
        If DataStatus.Rows.Count > 0 Then
            TextBoxX20.Text = Trim(DataStatus.Rows(0)(0).ToString)

            ' The comparison relies on Visual Basic's loose conversion of the field to Boolean; a
            ' false flag leaves the unlocked state set earlier.
            If DataStatus.Rows(0)(1) = True Then
                sabt_form = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
            End If
        Else
            TextBoxX20.Text = date_roze
        End If
        ' A matching row with a blank date also falls back to date_roze, so the box is never left
        ' empty.
        If Trim(TextBoxX20.Text) = "" Then
            TextBoxX20.Text = date_roze
        End If
        st = New DataGridViewCellStyle
        st.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = st
        ' flag is reset before set_jammablag runs, after dg_show has filled the grid.
        flag = False
        set_jammablag()
    End Sub

End Class
