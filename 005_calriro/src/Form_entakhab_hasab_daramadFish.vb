Option Compare Text
Imports System.Data.SqlClient

''' <summary>
''' Form_entakhab_hasab_daramadFish: the revenue accounts a deposit slip of Form_Kh_Fish (TId, of
''' amount TMab) is shared among, as Form_entakhab_hasab_daryaft1 shares a received cheque
''' (daryaft_daramad): the revenue group's accounts with the share already given to each; the
''' amounts typed, once they add up to the slip's amount, are its shares (FishDaramad, which the
''' revenue review posts), and the slip shows the first share's account (TIdDaramad, TNameDaramad).
''' id_chek is the slip (Form_Search_HesabD lists its shares by it).
''' </summary>
Public Class Form_entakhab_hasab_daramadFish
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBoxX1 As TextBox
    Friend WithEvents TextBoxX2 As TextBox
    Friend WithEvents ToolStripButton1 As Button
    Friend WithEvents ToolStripButton2 As Button
    Public id_chek As String = ""
    Dim mab_chek As Decimal

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBoxX1 = FormParts.Field(row, "TextBoxX1", "جمع", New TextBox With {.ReadOnly = True}, 110)
        TextBoxX2 = FormParts.Field(row, "TextBoxX2", "مانده", New TextBox With {.ReadOnly = True}, 110)
        ToolStripButton1 = FormParts.Btn(row, "ToolStripButton1", "انتخاب - F12")
        ToolStripButton2 = FormParts.Btn(row, "ToolStripButton2", "بازگشت")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        DataGridView1.ReadOnly = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        KeyPreview = True
        Name = "Form_entakhab_hasab_daramadFish"
        Text = "انتخاب حساب درآمد فیش"
    End Sub

    ''' <summary>The revenue group's accounts (column 0 the slip's share of each, then code, name, codes g to t2).</summary>
    Private Sub Form_entakhab_hasab_daramadFish_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        id_chek = Trim(Form_Kh_Fish.TId.Text)
        mab_chek = Val(Replace(Replace(Form_Kh_Fish.TMab.Text, ",", ""), "،", ""))
        Dim cmd As New SqlCommand("select (select sum(mablag_chek) from FishDaramad as d where d.id=@id and d.salmali=a.salmali and d.code_g_daramad=a.code_g and d.code_k_daramad=a.code_k" &
                                  " and d.code_m_daramad=a.code_m and d.code_t_daramad=a.code_t and d.code_t2_daramad=a.code_t2 and d.code_a=a.code_a and d.code_sh=a.code_sh and d.code_b=a.code_b" &
                                  " and d.code_da=a.code_da and d.code_dy=a.code_dy) as mablag_chek, code_h, name_h, code_g, code_k, code_m, code_t, code_t2 from hasab_kol as a" &
                                  " where code_g=@g and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@g", modPublic.CodeGDaramad)
        AddSlip(cmd)
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        FormParts.Show(DataGridView1, dt, "مبلغ", "کد حساب", "نام حساب")
        For c As Integer = 1 To DataGridView1.Columns.Count - 1
            DataGridView1.Columns(c).ReadOnly = True
        Next
        jam()
    End Sub

    Private Sub AddSlip(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@id", Val(id_chek))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    ''' <summary>The shares' total and what of the slip's amount is left.</summary>
    Private Sub jam()
        Dim jam_mablag As Decimal = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            jam_mablag += Val(Replace(r.Cells(0).Value & "", ",", ""))
        Next
        TextBoxX1.Text = Format(jam_mablag, "#,##0")
        TextBoxX2.Text = Format(mab_chek - jam_mablag, "#,##0")
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        jam()
    End Sub

    ''' <summary>F12 (or the button) keeps the shares once they add up to the slip's amount.</summary>
    Private Sub entakhab()
        DataGridView1.EndEdit()
        jam()
        If Val(Replace(TextBoxX2.Text, ",", "")) <> 0 Then
            Pmsgbox.ShowMessage(1, "جمع مبلغ با مبلغ فیش برابر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Const Slip As String = " where id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Dim del As New SqlCommand("delete from FishDaramad" & Slip, ClsFunction.setcon())
        AddSlip(del)
        del.ExecuteNonQuery()
        Dim first As DataGridViewRow = Nothing
        For Each r As DataGridViewRow In DataGridView1.Rows
            Dim mablag As Decimal = Val(Replace(r.Cells(0).Value & "", ",", ""))
            If mablag <= 0 Then Continue For
            If first Is Nothing Then first = r
            Dim ins As New SqlCommand("insert into FishDaramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_gv_daramad, code_zv_daramad, mablag_chek, salmali, code_a, code_sh, code_b, code_da, code_dy)" &
                                      " values(@id, @g, @k, @m, @t, @t2, 0, 0, @mablag, @salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy)", ClsFunction.setcon())
            AddSlip(ins)
            Dim names() As String = {"@g", "@k", "@m", "@t", "@t2"}
            For i As Integer = 0 To 4
                ins.Parameters.AddWithValue(names(i), Trim(r.Cells(3 + i).Value & ""))
            Next
            ins.Parameters.AddWithValue("@mablag", mablag)
            ins.ExecuteNonQuery()
        Next
        If first IsNot Nothing Then
            Form_Kh_Fish.TIdDaramad.Text = Trim(first.Cells(1).Value & "")
            Form_Kh_Fish.TNameDaramad.Text = Trim(first.Cells(2).Value & "")
        End If
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        entakhab()
    End Sub

    Private Sub Form_entakhab_hasab_daramadFish_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then entakhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
