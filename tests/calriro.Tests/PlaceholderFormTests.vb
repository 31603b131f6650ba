Imports calriro

' The screens written from their callers (issue 22 items 7 and 14), each through the accounting
' window's own item.
Public Class PlaceholderFormTests
    Public Sub New()
        SignedIn.Connect()
    End Sub


    ' "تعریف دسته چک": a cheque book of a bank account chosen with F1 is saved with one unused
    ' cheque per number.
    <Fact>
    Public Sub ChequeBookIsDefinedWithItsLeaves()
        ' The organisation keeps cheque books (its setting, samat.h_ch).
        Exec("delete from samat where code_dy='0'; insert into samat (h_ch,code_a,code_sh,code_b,code_da,code_dy) values ('1','0','0','0','0','0')")
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from dasta_chek where salmali=@y and code_dy='0'; delete from moror_dasta_chek where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملی جاری", 1, 11, 2, 1)
            Dim seen = ClickThrough(w.Item("تعریفدستهچکToolStripMenuItem"),
                Sub(f)
                    Key(Ctl(Of Control)(f, "TextBox1"), Keys.F1)
                    TypeIn(f, "TextBox3", "7")
                    TypeIn(f, "TextBox4", "دسته هفتم")
                    TypeIn(f, "TextBox5", "100201")
                    TypeIn(f, "TextBox6", "3")
                    Press(f, "ButtonSabt")
                End Sub,
                Sub(p) Picking(p, "111002001"))
            Dim book = Query("select sh_sh,sh_pa,tadad,code_t from dasta_chek where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(book.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"100201", "100203", "3", "1"}, book.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal({"100201", "100202", "100203"}, Query("select sh_chek from moror_dasta_chek where salmali=@y and code_d=7 and vazeat='0' and code_dy='0' order by r", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
        End Using
    End Sub
End Class
