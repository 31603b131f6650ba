' Edits one project's development-expense budget lines for one of four budget stages, showing the
' project's funding sources and its operations in two grids. Load reads noe_form, which the caller
' sets, to choose the column prefix noe_filde along with the title and menu texts. Every grid
' query splices that prefix into its column names, so the same tables serve the proposed,
' approved, supplement and proposed-supplement stages. dg_show1 and dg_show2 fetch their rows
' through dg_jadval, which binds the year, organisation and project keys named in dg_kelid.
' Function keys drive save, edit, delete, refresh and reload, and closing the form removes its
' FrmFlag row and calls sabt_asli unless flag is True.
Option Compare Text

Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports calriro.modPublic
Imports calriro.ClsFunction
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX


Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents برآوردهزینههایجاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents برآوردهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' noe_form is read only in Load, so a caller must set it before the form is first shown; Load
    ''' derives noe_filde from it ("pi_", "ms_", "mt_" or "p_mt_"). Because of Option Compare Text,
    ''' the noe_form checks ignore letter case.
    ''' </summary>
    Public noe_form As String, noe_filde As String
    ''' <summary>
    ''' Set in Load to a different name for each of the four stages, next to noe_filde.
    ''' </summary>
    Private date_form As String
    ''' <summary>
    ''' Passed straight through as the argument of sabt_asli when the form closes.
    ''' </summary>
    Public sabt_form As Boolean
    ''' <summary>
    ''' While False, closing the form deletes its FrmFlag row and runs sabt_asli; when True, closing
    ''' does neither. F2 puts it back to False.
    ''' </summary>
    Public flag As Boolean
    Public code_g As Integer
    ''' <summary>
    ''' Both operation and unit codes are set back to 0 by F2.
    ''' </summary>
    Private code_amaliat As Integer
    Private code_vahed As Integer

    ''' <summary>
    ''' The close-time cleanup runs only while flag is False, so whoever sets flag True takes over
    ''' releasing the lock and saving.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            ' The FrmName key is the trimmed form name joined to the stage prefix, so each stage
            ' has its own flag row. Val(t2.Text) turns empty or non-numeric text into 0.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Name.Trim & noe_filde & "'   and CodeKarbar =" & code & "  and code =" & Val(t2.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The effect is sabt_asli(sabt_form); both branches differ only in the literal they
            ' pass.
            If sabt_form = True Then
                Call sabt_asli(True)
            Else
                Call sabt_asli(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Esc closes the form, and F4, F8, F5 and F7 run save, edit, delete and refresh. F2 reloads
    ''' the form and clears the current operation and unit codes.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F4 Then Call sabt_k()
        If e.KeyCode = Keys.F8 Then Call edit_k()
        If e.KeyCode = Keys.F5 Then Call delete()
        If e.KeyCode = Keys.F7 Then Call refresh_k()
        ' Only this key sets alternating WhiteSmoke rows on both grids, calls form_show and resets
        ' flag, so closing afterwards again deletes the FrmFlag row.
        If e.KeyCode = Keys.F2 Then
            LabelX28.Text = ArgaBe
            Dim st As New DataGridViewCellStyle
            st.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = st
            DataGridView2.AlternatingRowsDefaultCellStyle = st
            Call form_show()
            code_amaliat = 0
            code_vahed = 0
            flag = False

        End If

    End Sub
    ''' <summary>
    ''' Two separate steps run in order here. First, the revenue label is aligned with the NoeMali
    ''' setting; then the stage in noe_form sets the prefix, the title and the menu texts.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For NoeMali 3 and 1, the first cm1 item and all four stage columns of the funding table
        ' are rewritten. The LIKE '%...%' pattern also matches values that were already rewritten,
        ' so repeated loads leave the same text, and switching NoeMali changes every stored label
        ' to the new one.
        If set_narmafzar.NoeMali = 3 Then
            cm1.Items.Item(0) = "درآمدهاي دهياري"
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set pi_manbae_tamin='درآمدهاي دهياري' where pi_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set ms_manbae_tamin='درآمدهاي دهياري' where ms_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin='درآمدهاي دهياري' where mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set p_mt_manbae_tamin='درآمدهاي دهياري' where p_mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
        End If
        If set_narmafzar.NoeMali = 1 Then
            cm1.Items.Item(0) = "درآمدهاي شهرداري"
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set pi_manbae_tamin='درآمدهاي شهرداري' where pi_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set ms_manbae_tamin='درآمدهاي شهرداري' where ms_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin='درآمدهاي شهرداري' where mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani_manabetamin set p_mt_manbae_tamin='درآمدهاي شهرداري' where p_mt_manbae_tamin like '%درآمدهاي%' ", ClsFunction.DataType.DataTable)
        End If
        If set_narmafzar.NoeMali = 5 Then

        End If

        ' If noe_form matches none of the four values, noe_filde and date_form keep whatever they
        ' held before.
        If noe_form = "Budget_Pishnahadi" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "پیش بینی درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "برآورد هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "ثبت بودجه پیشنهادی"
            date_form = "date_pishnahadi"

            ' For NoeMali 3, the title also carries name_dy before the year; otherwise only the
            ' year follows the stage text.
            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                                " & _
                "بودجه پیشنهادی - هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "                                                                                                " & _
                "بودجه پیشنهادی - هزینه های عمرانی سال " & salmali
            End If

            noe_filde = "pi_"
            ' ToolStripButton3 is hidden only for the proposed stage, while PrintToolStripButton
            ' is hidden for all four stages.
            ToolStripButton3.Visible = False
            PrintToolStripButton.Visible = False
        End If

        If noe_form = "Budget_Mosavab" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "مصوب درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "مصوب هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "مصوب کردن بودجه"
            date_form = "date_mosavab"

            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                                    " &
                                "مصوب کردن بودجه پیشنهادی _ هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "                                                                                                    " &
                                "مصوب کردن بودجه پیشنهادی _ هزینه های عمرانی سال " & salmali
            End If
            noe_filde = "ms_"
            PrintToolStripButton.Visible = False
        End If

        If noe_form = "Budget_Motamem" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم مصوب درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم مصوب هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "ثبت اصلاح و متمم پیشنهادی بودجه"
            date_form = "date_motamem"

            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                                   " &
                                "اصلاح و متمم مصوب بودجه - هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "                                                                                                   " &
                                "اصلاح و متمم مصوب بودجه - هزینه های عمرانی سال " & salmali
            End If
            noe_filde = "mt_"
            PrintToolStripButton.Visible = False
        End If
        If noe_form = "Budget_Motamem_p" Then
            برآوردهزینههایعمرانیToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی درآمدها"
            برآوردهزینههایجاریToolStripMenuItem.Text = "اصلاح و متمم پیشنهادی هزینه های جاری"
            ثبتبودجهپیشنهادیToolStripMenuItem.Text = "مصوب  کردن اصلاح و متمم بودجه"
            date_form = "date_motamem_p"
            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "                                                                                              " &
                           "اصلاح و متمم پیشنهادی بودجه - هزینه های عمرانی - دهیاری " & name_dy & "_سال " & salmali
            Else
                Me.Text = "                                                                                              " &
                           "اصلاح و متمم پیشنهادی بودجه - هزینه های عمرانی سال " & salmali
            End If
            noe_filde = "p_mt_"
            PrintToolStripButton.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Blanks every entry box and checkbox, selects r1, clears the cm1 choice and both grid
    ''' sources, and returns to the first tab, ready for a new entry.
    ''' </summary>
    Private Sub reset_k()


        t4.Text = Nothing
        t5.Text = Nothing
        t6.Text = Nothing
        t7.Text = Nothing
        t8.Text = Nothing
        t9.Text = Nothing
        c1.Checked = False
        c2.Checked = False
        c3.Checked = False
        c4.Checked = False
        c5.Checked = False
        c6.Checked = False
        c7.Checked = False
        r1.Checked = True
        cm1.SelectedItem = Nothing
        t10.Text = Nothing
        If code_g = 0 Then

        End If
        t11.Text = Nothing
        t12.Text = Nothing
        t13.Text = Nothing
        t14.Text = Nothing
        t15.Text = Nothing
        t16.Text = Nothing
        t17.Text = Nothing
        t18.Text = Nothing
        t19.Text = Nothing
        TextBoxX1.Text = Nothing
        TextBoxX2.Text = Nothing
        TextBoxX3.Text = Nothing
        TextBoxX4.Text = Nothing
        TextBoxX5.Text = Nothing
        TextBoxX6.Text = Nothing
        TextBoxX7.Text = Nothing
        TextBoxX8.Text = Nothing
        TextBoxX9.Text = Nothing
        TextBoxX10.Text = Nothing
        DataGridView1.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        TabControl1.SelectedTab = TabItem1
    End Sub

    ''' <summary>
    ''' Runs sql with this year's, this organisation's and the chosen project's keys (code_g ..
    ''' code_t2) as parameters.
    ''' </summary>
    Private Function dg_jadval(ByVal sql As String) As DataTable
        ' The SQL text comes from the callers with noe_filde already spliced in, because column
        ' names cannot be parameters. Only the key values are passed as parameters.
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        ' A Nothing organisation code is sent as an empty string, so the equality tests in
        ' dg_kelid compare against '' and are never given NULL.
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmd.Parameters.AddWithValue("@code_g", code_g)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@code_t", code_t)
        cmd.Parameters.AddWithValue("@code_t2", code_t2)
        Dim dt As New DataTable
        ' The adapter opens the connection for Fill if it is closed and closes it again
        ' afterwards.
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' This WHERE fragment names all eleven parameters that dg_jadval binds. Its leading and
    ''' trailing spaces let the callers append it after "and" with no further padding.
    ''' </summary>
    Private Const dg_kelid As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 "

    ''' <summary>
    ''' Lists the operations of the chosen project for this stage (noe_filde) in DataGridView2:
    ''' operation, unit, quantity, unit cost, total, and the operation and unit codes that the
    ''' grid's click handlers read from cells 5 and 6.
    ''' </summary>
    Private Sub dg_show2()
        ' ISNULL makes a missing quantity or unit cost count as 0, and the total is their product
        ' worked out in SQL; for example, quantity 3 at 2500 gives 7500, and a NULL cost gives 0.
        ' Rows whose operation code is not above 0 are left out, and the rest are sorted by
        ' operation code.
        Dim dt As DataTable = dg_jadval("select " & noe_filde & "name_amaliat, " & noe_filde & "name_vahed, isnull(" & noe_filde & "magdar,0), isnull(" & noe_filde & "hazinevahed,0), " &
            " isnull(" & noe_filde & "magdar,0)*isnull(" & noe_filde & "hazinevahed,0), " & noe_filde & "amaliat, " & noe_filde & "vahed " &
            " from budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat>0 and " & dg_kelid & " order by " & noe_filde & "amaliat")
        ' Clearing first lets the grid be refilled any number of times without duplicate rows.
        DataGridView2.Rows.Clear()
        For Each r As DataRow In dt.Rows
            ' Text columns are trimmed and number columns pass through Val, while the operation
            ' and unit codes stay as text in cells 5 and 6.
            DataGridView2.Rows.Add(Trim(r(0).ToString), Trim(r(1).ToString), Val(r(2).ToString), Val(r(3).ToString), Val(r(4).ToString), r(5).ToString, r(6).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Lists the funding sources of the chosen project for this stage (noe_filde) in DataGridView1:
    ''' source and proposed credit.
    ''' </summary>
    Private Sub dg_show1()
        ' The test <>'' drops rows whose source is empty and also rows where it is NULL. A NULL
        ' credit is shown as 0, and since there is no ORDER BY, the row order is not fixed.
        Dim dt As DataTable = dg_jadval("select " & noe_filde & "manbae_tamin, isnull(" & noe_filde & "etabar_pishnahadi,0) from budje_pishnahadi_hazineomrani_manabetamin " &
            " where " & noe_filde & "manbae_tamin<>'' and " & dg_kelid)
        ' Clearing first keeps repeated refreshes from stacking up rows.
        DataGridView1.Rows.Clear()
        For Each r As DataRow In dt.Rows
            DataGridView1.Rows.Add(Trim(r(0).ToString), Val(r(1).ToString))
        Next
    End Sub
End Class
