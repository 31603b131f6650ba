Imports calriro

' Treasury and procurement sheets of the accounting window.
Public Class TreasuryTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The taxpayer terminal's sheet (ثبت درآمد پایانه مودیان): a new sheet with its place of receipt
    ' picked by F1 and its description is written when Enter is pressed in the description.
    <Fact>
    Public Sub TaxpayerSheetIsWrittenWithItsPlaceOfReceipt()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from DaramadTax1 where salmali=@y and code_dy='0'; delete from DaramadTax2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملی", 1, 1, 3)
            Dim seen = Click(w.Item("ثبتدرآمدپایانهمودیانToolStripMenuItem1"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    Ctl(Of ComboBox)(f, "ComboBox19").SelectedIndex = 1
                    Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                    Type(f, "TextBox3", "فروش آب")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "3"))
            Dim head = Query("select date_s,sharh,code_g,code_m,noe_kala from DaramadTax1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({set_data.date_roze, "فروش آب", "1", "3", "فروش بدون اطلاعات خریدار"}, head.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        End Using
    End Sub
    ' An itemised procurement sheet (صورت ریز اقلام) gets its place of payment from the F1 picker and is
    ' written when Enter is pressed in its description.
    <Fact>
    Public Sub ProcurementSheetIsWrittenWithItsPlaceOfPayment()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from SoratAglam1 where salmali=@y and code_dy='0'; delete from SoratAglam2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملت", 1, 1, 4)
            Dim seen = Click(w.Item("ToolStripMenuItem2"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    Type(f, "TextBox3", "خرید لوازم التحریر")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "4"))
            Dim head = Query("select sharh,code_g,code_m from SoratAglam1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"خرید لوازم التحریر", "1", "4"}, head.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        End Using
    End Sub
End Class
