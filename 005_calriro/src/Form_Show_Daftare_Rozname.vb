Option Compare Text
''' <summary>
''' Form_Show_Daftare_Rozname: the journal (دفتر روزنامه) under Form_Daftare_Rozname's dates and
''' status: each voucher's general-ledger accounts in date and voucher order, debits first, with
''' their amounts (sanad_kol), and the totals. The voucher number is column 0, which the voucher
''' windows read when a row is opened (double click).
''' </summary>
Public Class Form_Show_Daftare_Rozname
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBox1 = FormParts.Field(row, "TextBox1", "جمع بدهکار", New TextBox With {.ReadOnly = True}, 120)
        TextBox2 = FormParts.Field(row, "TextBox2", "جمع بستانکار", New TextBox With {.ReadOnly = True}, 120)
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_Show_Daftare_Rozname"
        Text = "دفتر روزنامه"
    End Sub

    Public Sub db_show()
        Dim f As Form_Daftare_Rozname = Form_Daftare_Rozname
        Dim dt As DataTable = ParamTable("select code_s, date_s, code_hk, name_k, max(sharh) as sharh, sum(mab_bad) as mab_bad, sum(mab_bas) as mab_bas from sanad_kol" &
            " where salmali=@salmali and " & UnitWhere & " and date_s between @az and @ta" & f.Status() &
            " group by code_s, date_s, noe_bad_bas, code_hk, name_k order by date_s, code_s, noe_bad_bas, code_hk", "@az", Trim(f.TextBox3.Text), "@ta", Trim(f.TextBox4.Text))
        FormParts.Show(DataGridView1, dt, "شماره سند", "تاریخ", "کد حساب کل", "نام حساب کل", "شرح سند", "بدهکار", "بستانکار")
        TextBox1.Text = dt.AsEnumerable().Sum(Function(r) CDec(r("mab_bad"))).ToString("#,0")
        TextBox2.Text = dt.AsEnumerable().Sum(Function(r) CDec(r("mab_bas"))).ToString("#,0")
    End Sub

    Private Sub Form_Show_Daftare_Rozname_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Form_sanad_ha1a.ShowDialog()
        db_show()
    End Sub
End Class
