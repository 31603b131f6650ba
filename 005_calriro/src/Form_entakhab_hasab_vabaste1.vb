''' <summary>
''' Form_entakhab_hasab_vabaste1: picks an account with its related account (code_goroh,
''' code_zirgoroh) among those the year's voucher lines (sanad2) use, under the caller's condition
''' (shart, on sanad2's codes). Opened by the village's credit ledger (Form_Daftare_EtebaratDeh,
''' ButtonX1, while its noe is 1) it lists the lines' accounts of the ledger kind chosen there
''' (ComboBox1, as Form_entakhab_hasab1a) and hands the chosen one's account (TextBox5, TextBox6,
''' code_g..code_t2, as Form_entakhab_hasab_asli does for Form_Daftare_Etebarat) and related
''' account (TextBoxX1, TextBoxX2, g, z) back (double click, Enter or "انتخاب"). Column 6 is the
''' tick that the related-account ledger's export reads.
''' </summary>
Public Class Form_entakhab_hasab_vabaste1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents ToolStripButton1 As Button
    Public shart As String = ""

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ToolStripButton1 = FormParts.Btn(row, "ToolStripButton1", "انتخاب")
        DataGridView1 = New Janus.Windows.GridEX.GridEX
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Dock = DockStyle.Fill
        Controls.Add(DataGridView1)
        DataGridView1.BringToFront()
        Name = "Form_entakhab_hasab_vabaste1"
        Text = "انتخاب حساب وابسته"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim kind As String = ""
        If Form_Daftare_EtebaratDeh.Visible And Form_Daftare_EtebaratDeh.noe > 0 Then
            Dim kinds() As String = {" and sanad2.code_g=" & CodeGDaramad, " and sanad2.code_g=" & CodeGHazine & " and sanad2.code_k=1", " and sanad2.code_g=" & CodeGHazine & " and sanad2.code_k=2", " and sanad2.code_g=" & CodeGHazine & " and sanad2.code_k=3", " and sanad2.code_g=" & CodeGHazine}
            Dim i As Integer = Form_Daftare_EtebaratDeh.ComboBox1.SelectedIndex
            kind = If(i >= 0 And i < kinds.Length, kinds(i), kinds(4))
        End If
        DataGridView1.DataSource = ParamTable("select distinct h.code_h, h.name_h, cast(sanad2.code_goroh as nvarchar(10)) + cast(sanad2.code_zirgoroh as nvarchar(10)) as code_v, z.name_m as name_v," &
            " sanad2.code_goroh, sanad2.code_zirgoroh, cast(0 as bit) as En, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_t2" &
            " from sanad2 join hasab_kol as h on h.salmali=sanad2.salmali and h.code_g=sanad2.code_g and h.code_k=sanad2.code_k and h.code_m=sanad2.code_m and h.code_t=sanad2.code_t and h.code_t2=sanad2.code_t2 and h.code_a=sanad2.code_a and h.code_dy=sanad2.code_dy" &
            " left join zirgroh_vabaste as z on z.salmali=sanad2.salmali and z.code_groh=sanad2.code_goroh and z.code_m=sanad2.code_zirgoroh and z.code_a=sanad2.code_a and z.code_dy=sanad2.code_dy" &
            " where sanad2.salmali=@salmali and sanad2.code_a=@code_a and sanad2.code_sh=@code_sh and sanad2.code_b=@code_b and sanad2.code_da=@code_da and sanad2.code_dy=@code_dy " & kind & " " & shart &
            " order by sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_t2, sanad2.code_goroh, sanad2.code_zirgoroh")
    End Sub

    Private Sub entakhab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = CType(DataGridView1.CurrentRow.DataRow, DataRowView)
        If Form_Daftare_EtebaratDeh.Visible And Form_Daftare_EtebaratDeh.noe > 0 Then
            Dim f As Form_Daftare_EtebaratDeh = Form_Daftare_EtebaratDeh
            f.TextBox5.Text = Trim(r("code_h") & "")
            f.TextBox6.Text = Trim(r("name_h") & "")
            f.code_g = Val(r("code_g") & "")
            f.code_k = Val(r("code_k") & "")
            f.code_m = Val(r("code_m") & "")
            f.code_t = Val(r("code_t") & "")
            f.code_t2 = Val(r("code_t2") & "")
            f.TextBoxX1.Text = If(Val(r("code_goroh") & "") > 0, Trim(r("code_v") & ""), "")
            f.TextBoxX2.Text = Trim(r("name_v") & "")
            f.g = Val(r("code_goroh") & "")
            f.z = Val(r("code_zirgoroh") & "")
        End If
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entakhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
