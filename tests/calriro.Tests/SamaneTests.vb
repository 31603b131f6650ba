Imports calriro

' The national accounts system (سامانه کشور), reached at calriro.SamaneHost: here its stand-in.
Public Class SamaneTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' "حذف سامانه از چکاد" (the support user 110, in a village's accounts) removes from the national
    ' system the vouchers it holds for the village the item names, and records them as removed.
    <Fact>
    Public Sub HeldVoucherIsRemovedFromTheNationalSystem()
        Dim store As String = Path.GetTempFileName()
        ' Document 7 the system holds, as the send (PostAddDoc) left it.
        File.WriteAllText(store, "{""7"":{""VillageCode"":""031302000102946 5"",""FinancialYear"":""1398"",""DocDetails"":[{""HeadLineCode"":601001,""Debtor"":0,""Creditor"":100,""Description"":""""}]}}")
        Dim org As String = " code_a='03' and code_sh='13' and code_b='02' and code_da='0001' and code_dy='024029465'"
        Exec("delete from sanad1 where salmali=1398 and" & org & "; delete from SanadDeleteSazman where salmali=1398 and" & org)
        Exec("insert into sanad1 (salmali,code_s,date_s,sabt_m,Code_SSazman,Code_sAsli,EditeSanad,code_a,code_sh,code_b,code_da,code_dy) values (1398,12,'1398/05/01',1,7,'12',0,'03','13','02','0001','024029465')")
        Using api As New SamaneApiStandIn.SamaneApi(store, 8091, 8092)
            ' Fensaro's village entry (NoeMali 3) signed in as user 110.
            set_narmafzar.NoeMali = 3
            set_data.code = "110"
            Dim main = MainWindow()
            Try
                Dim seen = AnsweringYes(Sub() Click(Item(main, "ارسالبهسامانهکشورToolStripMenuItem")))
                Assert.Equal({"7"}, Query("select Code_SSazman from SanadDeleteSazman where salmali=1398 and" & org).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
                Assert.False(api.Documents.ContainsKey("7"), String.Join(" / ", seen))
            Finally
                set_narmafzar.NoeMali = 2
                set_data.code = "1"
                Leave(main)
                ' The village window made the company's budget views its own (its start alters them by
                ' kind); the company's window, as the person opens it again, makes them the company's.
                Leave(MainWindow())
                File.Delete(store)
            End Try
        End Using
    End Sub
End Class
