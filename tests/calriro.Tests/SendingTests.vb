Imports System.Data.SqlClient
Imports calriro

' Sending the accounts to the central servers (ارسال اطلاعات) from the accounting window.
Public Class SendingTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' A village entry of province 29 (the village's codes are the session's): "ارسال" sends the
    ' registered villages' vouchers of the year to the central database (CalriRoRAD), records the
    ' sending (today, all branches under 'K') and lists it.
    <Fact>
    Public Sub VillagesVouchersAreSentAndTheSendingListed()
        Dim main = MainWindow()
        Dim village As String = " code_a='29' and code_sh='1' and code_b='1' and code_da='1' and code_dy='T8'"
        Dim central As New SqlConnectionStringBuilder(Fensaro.set_data.con.ConnectionString) With {.InitialCatalog = "CalriRoRAD"}
        Dim clean = Sub()
                        Exec("delete from transmission where SalErsal=@s", args:={"@s", CStr(set_data.salmali)})
                        For Each t In {"dehyari", "sal_mali", "sanad1", "sanad2"}
                            Exec("delete from " & t & " where" & village)
                        Next
                    End Sub
        Try
            clean()
            Exec("insert into dehyari (code_a,code_sh,code_b,code_da,code_dy,name_dy,Sabt) values ('29','1','1','1','T8',N'دهیاری ارسال',1)")
            Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (9006,N'سال دهیاری',@s,@p,'29','1','1','1','T8')", args:={"@s", set_data.salmali & "/01/01", "@p", set_data.salmali & "/12/29"})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,sum_bad,sum_bas,ekhtalaf,id,noe,code_a,code_sh,code_b,code_da,code_dy) values (9006,3,@d,N'خرید دهیاری',1,1,0,8000,8000,0,0,0,'29','1','1','1','T8')", args:={"@d", set_data.salmali & "/02/01"})
            set_data.code_a = "29" : set_data.code_sh = "1" : set_data.code_b = "1" : set_data.code_da = "1" : set_data.code_dy = "T8"
            Dim listed As New List(Of String)
            Dim seen = Working(Item(main, "ارسالاطاعاتToolStripMenuItem"), "Form_ٍErsal",
                    Sub(f)
                        Click(Item(f, "ToolStripButton1"))
                        listed.AddRange(Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                    End Sub)
            Dim sent As New DataTable
            Using c As New SqlConnection(central.ConnectionString)
                c.Open()
                Using a As New SqlDataAdapter(New SqlCommand("select code_s,sharh,sum_bad from sanad1 where" & village, c))
                    a.Fill(sent)
                End Using
            End Using
            Assert.True(listed.SequenceEqual({set_data.date_roze}), String.Join(",", listed) & " / " & String.Join(" / ", seen))
            Assert.Equal({"3 خرید دهیاری 8000"}, sent.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1).ToString().Trim() & " " & CDec(r(2)).ToString("0")).ToArray())
        Finally
            Organisation()
            clean()
            Leave(main)
        End Try
    End Sub
End Class
