Imports calriro

' Sending the accounts to the central servers (ارسال اطلاعات) from the accounting window.
Public Class SendingTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The sending window opens on the year's earlier sendings, as the send records them
    ' (transmission: the date encrypted, all branches under 'K').
    <Fact>
    Public Sub SendingWindowListsTheYearsSendings()
        Dim main = MainWindow()
        Dim sent As String = ThisShamsiYear & "/01/20"
        Try
            Exec("delete from transmission where SalErsal=@s", args:={"@s", CStr(set_data.salmali)})
            Exec("insert into transmission (Date,code_dy,SalErsal) values (@d,'K',@s)", args:={"@d", Text.Encoding.UTF8.GetBytes(Encrypt.EncryptText(sent, "a")), "@s", CStr(set_data.salmali)})
            Dim listed As New List(Of String)
            Working(Item(main, "ارسالاطاعاتToolStripMenuItem"), "Form_ٍErsal",
                    Sub(f) listed.AddRange(Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value))))
            Assert.Equal({sent}, listed)
        Finally
            Exec("delete from transmission where SalErsal=@s", args:={"@s", CStr(set_data.salmali)})
            Leave(main)
        End Try
    End Sub
End Class
