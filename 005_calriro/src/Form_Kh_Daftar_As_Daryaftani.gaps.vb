Option Compare Text
Imports System.Data.SqlClient
' dg_show1 and dg_show of Form_Kh_Daftar_As_Daryaftani (register of received cheques), called by
' its filter form once the conditions are built: the rows come from the register view that print
' reads (daftar_asnad_daryaftani_show_max_bank), narrowed by the status chosen in c1 and the
' filter's conditions, as print narrows them.
Partial Public Class Form_Kh_Daftar_As_Daryaftani
    Inherits System.Windows.Forms.Form

    ''' <summary>The status filter for the choice in c1 (all, at the cashbox, cashed, ...).</summary>
    Private Function VaziatShart() As String
        Select Case c1.SelectedIndex
            Case 1 : Return " and vaziat='nazdesandog'"
            Case 2 : Return " and vaziat='nageshode'"
            Case 3 : Return " and vaziat='nazdebank'"
            Case 4 : Return " and vaziat='vosokshode'"
            Case 5 : Return " and vaziat='bargashti'"
            Case 6 : Return " and vaziat='odati'"
            Case 7 : Return " and vaziat='nazdesandogbargashti'"
            Case 8 : Return " and vaziat='hogogi'"
            Case 9 : Return " and (vaziat='nazdesandog' or vaziat='nazdesandogbargashti')"
            Case Else : Return ""
        End Select
    End Function

    Private Function RegisterRows() As DataTable
        vaziat_chek = VaziatShart()
        Dim cmd As New SqlCommand("select * from daftar_asnad_daryaftani_show_max_bank as a where salmali=@salmali" & vaziat_chek &
                                  Form_Kh_Daftar_As_Daryaftani_Filter.shart & Form_Kh_Daftar_As_Daryaftani_Filter.shart_daramad1 & Form_Kh_Daftar_As_Daryaftani_Filter.shart_bank1 &
                                  " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by date_chek", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        Return dt
    End Function

    Private Shared ReadOnly Stages() As String = {"d", "n_v", "v_b", "o"}

    Private Sub Bind(ByVal grid As DataGridView, ByVal dt As DataTable, ByVal names As List(Of String))
        grid.DataSource = Nothing
        grid.AutoGenerateColumns = False
        grid.DataSource = dt
        For c As Integer = 0 To Math.Min(names.Count, grid.Columns.Count) - 1
            grid.Columns(c).DataPropertyName = names(c)
        Next
    End Sub

    Private Shared Function Tail() As List(Of String)
        Dim names As New List(Of String)
        For Each s As String In Stages
            names.AddRange({"code_" & s, "date_" & s, "sanad_" & s, "date_s_" & s})
        Next
        For Each p As String In {"d", "b"}
            names.AddRange({"code_g_" & p, "code_k_" & p, "code_m_" & p, "code_t_" & p, "code_t2_" & p})
        Next
        For Each p As String In {"bad", "bas"}
            names.AddRange({"code_g_" & p, "code_k_" & p, "code_m_" & p, "code_t_" & p, "code_t2_" & p, "code_gv_" & p, "code_zv_" & p})
        Next
        Return names
    End Function

    ''' <summary>
    ''' Tab 0: one line per cheque in DataGridView1 (see the designer's columns: status, kind, amount,
    ''' number and due date, holder accounts, the receipt, cash/deposit, collection/return and
    ''' hand-back stages, then the codes).
    ''' </summary>
    Public Sub dg_show1()
        Dim dt As DataTable = RegisterRows()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Columns.Contains("r") Then dt.Rows(i)("r") = i + 1
        Next
        Dim names As New List(Of String)({"id", "r", "vaziat_farsi", "noe_chekA", "mablag_chek", "sh_chek", "date_chek", "sh_jari", "name_bank_shobe", "name_h_bank", "name_h_daramad", "name_h_bad", "name_v_bad", "name_h_bas", "name_v_bas", "shomare_parvand"})
        names.AddRange(Tail())
        names.AddRange({"saheb_chek", "r", "namedaramad"})
        Bind(DataGridView1, dt, names)
    End Sub

    ''' <summary>
    ''' Other tabs: the same rows in DataGridView11, which also shows the agreed date and the
    ''' income and bank amounts.
    ''' </summary>
    Public Sub dg_show()
        Dim dt As DataTable = RegisterRows()
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Columns.Contains("r") Then dt.Rows(i)("r") = i + 1
        Next
        Dim names As New List(Of String)({"id", "r", "vaziat_farsi", "noe_chekA", "mablag_chek", "sh_chek", "date_chek", "datetavafogi", "sh_jari", "name_bank_shobe", "code_h_daramad", "mablag_chek_daramad", "code_h_bank", "mablag_chek_bank", "name_h_bad", "name_v_bad", "name_h_bas", "name_v_bas", "shomare_parvand"})
        names.AddRange(Tail())
        names.AddRange({"saheb_chek", "vaziat", "r", "code_d", "namedaramad"})
        Bind(DataGridView11, dt, names)
    End Sub

    ''' <summary>
    ''' "فیلتر - F3": the filter dialog, whose Show (nomayesh) lists the register under its conditions,
    ''' as Form_Kh_Vosol1's F3 opens Form_Kh_Vosol_Filter; the window is kept, so print reads its
    ''' conditions until "حذف فیلتر" clears them or the register closes (the menu disposes both).
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        Form_Kh_Daftar_As_Daryaftani_Filter.ShowDialog()
    End Sub

    ''' <summary>"حذف فیلتر": drops the filter's conditions and lists the tab shown again.</summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Form_Kh_Daftar_As_Daryaftani_Filter.shart = "" : Form_Kh_Daftar_As_Daryaftani_Filter.shart_daramad1 = "" : Form_Kh_Daftar_As_Daryaftani_Filter.shart_bank1 = ""
        If TabControl1.SelectedTabIndex = 0 Then dg_show1() Else dg_show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    ' The keys the toolbar names (KeyPreview is on): F3 filter, F6 print, Esc back.
    Private Sub Form_Kh_Daftar_As_Daryaftani_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then ToolStripButton4_Click(Me, EventArgs.Empty)
        If e.KeyCode = Keys.F6 Then print()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
