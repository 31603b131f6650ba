Option Compare Text
''' <summary>
''' Form_Show_Daftare_EtebaratDeh: the village's credit ledger (دفتر اعتبارات), as
''' Form_Show_Daftare_Etebarat shows the others' from Form_Daftare_Etebarat, under the conditions
''' of Form_Daftare_EtebaratDeh (its account code_g..code_t2, or all expenses, group CodeGHazine; its voucher
''' and date conditions s1/s2): the approved budget of the account (boje_kol), then each registered
''' line (daftar_atabarat) with the amount spent (received, for revenue, group CodeGDaramad), what remains and the
''' share of the budget used. The voucher number is column 1, which the voucher windows read when a
''' row is opened (double click); print and print2 (its other part) print it.
''' </summary>
Partial Public Class Form_Show_Daftare_EtebaratDeh
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBoxX4 As TextBox
    Friend WithEvents TextBoxX7 As TextBox
    Friend WithEvents TextBoxX2 As TextBox

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBoxX4 = FormParts.Field(row, "TextBoxX4", "بودجه مصوب", New TextBox With {.ReadOnly = True}, 110)
        TextBoxX7 = FormParts.Field(row, "TextBoxX7", "عملکرد", New TextBox With {.ReadOnly = True}, 110)
        TextBoxX2 = FormParts.Field(row, "TextBoxX2", "مانده", New TextBox With {.ReadOnly = True}, 110)
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        For Each c As String() In {({"radif", "ردیف"}), ({"code_s", "شماره سند"}), ({"date_s", "تاریخ"}), ({"sharh", "شرح"}), ({"bodje", "بودجه"}), ({"amalkard", "عملکرد"}), ({"mande", "مانده"}), ({"darsad", "درصد"})}
            DataGridView1.Columns.Add(c(0), c(1))
        Next
        Name = "Form_Show_Daftare_EtebaratDeh"
        Text = "دفتر اعتبارات"
    End Sub

    Public Sub db_show()
        Dim f As Form_Daftare_EtebaratDeh = Form_Daftare_EtebaratDeh
        Dim account As String = " and code_g=" & CodeGHazine
        Dim v As New List(Of Object)
        If f.code_g > 0 Then
            account = " and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2"
            v.AddRange({"@g", f.code_g, "@k", f.code_k, "@m", f.code_m, "@t", f.code_t, "@t2", f.code_t2})
        End If
        Dim unit As String = " salmali=@salmali and " & UnitWhere
        Dim budget As Decimal = CDec(Val(ParamValue("select sum(sum_mande) from boje_kol where" & unit & account, v.ToArray()) & ""))
        Dim lines As DataTable = ParamTable("select code_g, code_s, date_s, sharh_articl, mab_bad, mab_bas from daftar_atabarat where sabt_m=1 and" & unit & account & f.s1 & f.s2 & " order by code_s, r", v.ToArray())
        DataGridView1.Rows.Clear()
        Dim mande As Decimal = budget, used As Decimal = 0
        If budget <> 0 Then DataGridView1.Rows.Add(1, "", "", "مبلغ بودجه مصوب", budget, "", budget, 0)
        For Each r As DataRow In lines.Rows
            Dim amount As Decimal = If(CInt(r("code_g")) = CodeGDaramad, CDec(r("mab_bas")) - CDec(r("mab_bad")), CDec(r("mab_bad")) - CDec(r("mab_bas")))
            If amount = 0 Then Continue For
            used += amount
            mande -= amount
            DataGridView1.Rows.Add(DataGridView1.Rows.Count + 1, r("code_s"), r("date_s").ToString.Trim, r("sharh_articl").ToString.Trim, "", amount, mande, If(budget = 0, 0, Math.Round(used / budget * 100, 2)))
        Next
        TextBoxX4.Text = budget.ToString("#,0")
        TextBoxX7.Text = used.ToString("#,0")
        TextBoxX2.Text = mande.ToString("#,0")
    End Sub

    Private Sub Form_Show_Daftare_EtebaratDeh_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing OrElse Val(DataGridView1.CurrentRow.Cells(1).Value & "") = 0 Then Exit Sub
        Form_sanad_ha1a.ShowDialog()
    End Sub
End Class
