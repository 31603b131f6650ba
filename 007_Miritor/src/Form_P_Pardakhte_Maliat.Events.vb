Imports System.Data.SqlClient

''' <summary>Events of the tax-payment screen that had no handler (shared/unhandled-events.md).</summary>
Partial Public Class Form_P_Pardakhte_Maliat

    ''' <summary>The fields in the order Enter/Down walks them; Up walks back. Disabled fields are skipped.</summary>
    Private Function FieldOrder() As Control()
        Return New Control() {t1, t2, c1, c2, c3, t4, t6, t8, t10, t11, t12, t15, t16, t17, t18, t19}
    End Function

    Private Sub MoveField(ByVal current As Control, ByVal forward As Boolean)
        Dim order() As Control = FieldOrder()
        Dim i As Integer = Array.IndexOf(order, current)
        Do
            i += If(forward, 1, -1)
            If i < 0 Then Exit Sub
            If i >= order.Length Then
                ' Past the last field the save button is next, as F4.
                BtnSave.Owner.Focus()
                BtnSave.Select()
                Exit Sub
            End If
        Loop Until order(i).Enabled And order(i).Visible
        order(i).Focus()
    End Sub

    ''' <summary>Codes are copied from set_data (FormClosing writes them back) and the year list holds the fiscal year's years.</summary>
    Private Sub Form_P_Pardakhte_Maliat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        t14.Tag = ""
        c1.Items.Clear()
        Dim com As New SqlCommand("select shoro, payan from p_sal_mali where code=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        com.Parameters.AddWithValue("@code", Val(set_data.id_salmali))
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt As DataTable = FillTable(com)
        Dim sal1 As Integer = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4))
        Dim sal2 As Integer = sal1
        If dt.Rows.Count > 0 Then
            If Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)) > 0 Then sal1 = Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4))
            sal2 = Math.Max(sal1, CInt(Val(Mid(Trim(dt.Rows(0).Item(1).ToString), 1, 4))))
        End If
        For sal As Integer = sal1 To sal2
            c1.Items.Add(sal.ToString)
        Next
        Cclike = True
        c1.SelectedIndex = 0
        Cclike = False
    End Sub

    ''' <summary>The list of saved payments and a new, empty payment dated today.</summary>
    Private Sub Form_P_Pardakhte_Maliat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Reset()
        t2.Text = tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        t2.Focus()
    End Sub

    ''' <summary>The account pickers beside the three account boxes; the picker fills the box named by active_form.</summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ChooseAccount("Form_P_Pardakhte_Maliat1")
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ChooseAccount("Form_P_Pardakhte_Maliat2")
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ChooseAccount("Form_P_Pardakhte_Maliat3")
    End Sub

    Private Sub ChooseAccount(ByVal name As String)
        ' A saved payment with a voucher is read-only (t3_TextChanged locks t2), and so are its accounts.
        If Not t2.Enabled Then Exit Sub
        Form_entakhab_hasab_asli.active_form = name
        Form_entakhab_hasab_asli.ShowDialog()
        Form_entakhab_hasab_asli.Dispose()
    End Sub

    ''' <summary>Cheque fields are open only for the cheque payment ways (0 and 4), as t3_TextChanged opens them.</summary>
    Private Sub c3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.SelectedIndexChanged
        Dim chek As Boolean = (c3.SelectedIndex = 0 Or c3.SelectedIndex = 4) And c3.Enabled
        t10.Enabled = chek
        t11.Enabled = chek
        t12.Enabled = chek
        t15.Enabled = chek
        If Not (c3.SelectedIndex = 0 Or c3.SelectedIndex = 4) Then
            t10.Clear()
            t11.Clear()
        End If
    End Sub

    ''' <summary>A payment Id picked in the grid or typed shows that saved payment.</summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Val(t1.Text) < 1 Then Exit Sub
        Dim com As New SqlCommand("select * from P_SanadPardakhtMaliyat where Id=@Id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        com.Parameters.AddWithValue("@Id", Val(t1.Text))
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt As DataTable = FillTable(com)
        If dt.Rows.Count < 1 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        Cclike = True
        t2.Text = Trim(r("Date").ToString)
        If Not c1.Items.Contains(Trim(r("Sal").ToString)) Then c1.Items.Add(Trim(r("Sal").ToString))
        c1.SelectedItem = Trim(r("Sal").ToString)
        c2.SelectedIndex = Val(r("mah").ToString) - 1
        c3.SelectedIndex = Val(r("Nahvepardakht").ToString)
        Cclike = False
        gMaliyatPay = Val(r("gMaliyatPay").ToString) : kMaliyatPay = Val(r("kMaliyatPay").ToString) : mMaliyatPay = Val(r("mMaliyatPay").ToString)
        tMaliyatPay = Val(r("tMaliyatPay").ToString) : t2MaliyatPay = Val(r("t2MaliyatPay").ToString)
        gBedjareme = Val(r("gBedjareme").ToString) : kBedjareme = Val(r("kBedjareme").ToString) : mBedjareme = Val(r("mBedjareme").ToString)
        tBedjareme = Val(r("tBedjareme").ToString) : t2Bedjareme = Val(r("t2Bedjareme").ToString)
        gMahalPay = Val(r("gMahalPay").ToString) : kMahalPay = Val(r("kMahalPay").ToString) : mMahalPay = Val(r("mMahalPay").ToString)
        tMahalPay = Val(r("tMahalPay").ToString) : t2MahalPay = Val(r("t2MahalPay").ToString)
        ShowAccount(gMaliyatPay, kMaliyatPay, mMaliyatPay, tMaliyatPay, t2MaliyatPay, t4, t5)
        ShowAccount(gBedjareme, kBedjareme, mBedjareme, tBedjareme, t2Bedjareme, t6, t7)
        ' t8_TextChanged fills the cheque boxes for a new payment; the saved values are put back after it.
        ShowAccount(gMahalPay, kMahalPay, mMahalPay, tMahalPay, t2MahalPay, t8, t9)
        t10.Text = Trim(r("ShomarChek").ToString)
        t11.Text = Trim(r("DateChek").ToString)
        t13.Text = Trim(r("ShomareHesab").ToString)
        t14.Text = Trim(r("NameShobe").ToString)
        t14.Tag = Trim(r("Bank").ToString)
        t15.Text = Trim(r("Darvach").ToString)
        t16.Text = Val(r("MabMaliyat").ToString)
        t17.Text = Val(r("Mab197").ToString)
        t18.Text = Val(r("Mab199").ToString)
        t19.Text = Val(r("MabBad").ToString)
        t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
        ' The voucher number decides what may still be changed (t3_TextChanged).
        t3.Tag = 0
        t3.Text = " "
        t3.Text = Trim(r("IdSanad").ToString)
    End Sub

    ''' <summary>Code and name of the account with the five codes, as the account picker shows them.</summary>
    Private Sub ShowAccount(ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal tt2 As Integer, ByVal codeBox As Control, ByVal nameBox As Control)
        codeBox.Text = ""
        nameBox.Text = ""
        If g = 0 Then Exit Sub
        Dim com As New SqlCommand("select code_h, name_h from hasab_kol where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        com.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        com.Parameters.AddWithValue("@g", g)
        com.Parameters.AddWithValue("@k", k)
        com.Parameters.AddWithValue("@m", m)
        com.Parameters.AddWithValue("@t", t)
        com.Parameters.AddWithValue("@t2", tt2)
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt As DataTable = FillTable(com)
        If dt.Rows.Count > 0 Then
            codeBox.Text = Trim(dt.Rows(0).Item(0).ToString)
            nameBox.Text = Trim(dt.Rows(0).Item(1).ToString)
        End If
    End Sub

    ''' <summary>Enter/Down to the next field, Up to the previous; F1 on an account box opens its picker.</summary>
    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t4.KeyDown, t6.KeyDown, t8.KeyDown, t10.KeyDown, t11.KeyDown, t12.KeyDown, t15.KeyDown, t16.KeyDown, t17.KeyDown, t18.KeyDown, t19.KeyDown
        If e.KeyCode = Keys.F1 Then
            If sender Is t4 Then ChooseAccount("Form_P_Pardakhte_Maliat1")
            If sender Is t6 Then ChooseAccount("Form_P_Pardakhte_Maliat2")
            If sender Is t8 Then ChooseAccount("Form_P_Pardakhte_Maliat3")
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then MoveField(CType(sender, Control), True)
        If e.KeyCode = Keys.Up Then MoveField(CType(sender, Control), False)
    End Sub

    ''' <summary>The lists keep Up/Down for their items; Enter moves on.</summary>
    Private Sub Lists_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown, c2.KeyDown, c3.KeyDown
        If e.KeyCode = Keys.Enter Then MoveField(CType(sender, Control), True)
    End Sub
End Class
