Imports mivirel

' Requests for goods from the warehouse (Form_DarkhastAsAnbar), through the form's own routines.
Public Class RequestTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub GoodsRequestIsRegisteredWithoutItsEmptyLines()
        Connect()
        Sql("delete from FrmFlag")
        Sql("delete from sal_mali where code=@p0", CInt(Year))
        Sql("insert into sal_mali (code, name, shoro, payan) values (@p0, '1402', '1402/01/01', '1402/12/29')", CInt(Year))
        Sql("delete from DarkastAnbar1 where salmali=@p0", CInt(Year))
        Sql("delete from DarkastAnbar2 where salmali=@p0", CInt(Year))
        Sql("insert into DarkastAnbar1 (salmali, code_a, code_g, date, sabt, falag, code_kf, code_mf, sharh) values (@p0, 91, 1, '1402/06/01', 0, '0', 101, 0, '')", CInt(Year))
        Sql("insert into DarkastAnbar2 (salmali, code_a, code_g, r, code_k, code_g_k, code_m_k, tadad) values (@p0, 91, 1, 1, 1001, 1, 1, 2)", CInt(Year))
        Sql("insert into DarkastAnbar2 (salmali, code_a, code_g, r, code_k, tadad) values (@p0, 91, 1, 2, 0, 0)", CInt(Year))
        Dim f As New Form_DarkhastAsAnbar
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Display(f)
            SetText(f, "TextBox7", "91")
            SetText(f, "TextBox1", "1")
            Run(f, "insertaval")
            ' The consumer, as its picker fills it.
            SetText(f, "t6", "واحد فنی")
            Run(f, "sabt_a")
            Assert.Equal(1, CInt(Sql("select sabt from DarkastAnbar1 where salmali=@p0 and code_a=91 and code_g=1", CInt(Year))))
            Assert.Equal(1, CInt(Sql("select count(*) from DarkastAnbar2 where salmali=@p0 and code_a=91 and code_g=1", CInt(Year))))
        Finally
            t.Stop()
            f.Close()
            f.Dispose()
        End Try
    End Sub
End Class
