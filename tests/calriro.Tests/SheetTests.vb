Imports calriro

' The item sheets (صورت ریز اقلام, Form_sorataglam2) as a user keeps them from the accounting window.
Public Class SheetTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' While the year's accounts are closed (a closing voucher, noe 1), Enter in a sheet's
    ' description is refused with the message, and the sheet keeps the description it had.
    <Fact>
    Public Sub ClosedYearKeepsTheSheetsDescription()
        Const sheet As Integer = 9601
        Const closing As Integer = 9602
        Dim ids As Object() = {"@y", Year, "@s", sheet, "@c", closing, "@d", ThisShamsiYear & "/01/15"}
        Dim clean As String = "delete from SoratAglam1 where salmali=@y and code_s=@s and code_dy='0'; delete from SoratAglam2 where salmali=@y and code_s=@s and code_dy='0'; delete from sanad1 where salmali=@y and code_s=@c and code_dy='0'"
        Dim main = MainWindow()
        Dim seen As New List(Of String)
        Try
            Exec(clean, args:=ids)
            Exec("insert into SoratAglam1 (salmali,code_s,date_s,sharh,code_h,IdSanad,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@d,N'خرید لوازم',N'101001',0,'0','0','0','0','0')", args:=ids)
            Exec("insert into SoratAglam2 (salmali,code_s,r,mab_bad,sharh_articl,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,1,5000,N'','0','0','0','0','0')", args:=ids)
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,id,noe,barasi,tayid,code_a,code_sh,code_b,code_da,code_dy) values (@y,@c,@d,N'بستن حسابهای موقت',1,0,0,0,1,0,0,'0','0','0','0','0')", args:=ids)
            seen.AddRange(Working(Item(main, "ToolStripMenuItem2"), "Form_sorataglam2",
                                  Sub(f)
                                      Ctl(Of Control)(f, "TextBox1").Text = sheet.ToString()
                                      Ctl(Of Control)(f, "TextBox3").Text = "شرح تازه"
                                      Raise(Ctl(Of Control)(f, "TextBox3"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                  End Sub))
            Dim sharh As String = Query("select sharh from SoratAglam1 where salmali=@y and code_s=@s and code_dy='0'", args:=ids).Rows(0)(0).ToString().Trim()
            Assert.True(sharh = "خرید لوازم", sharh & " / " & String.Join(" / ", seen))
        Finally
            Exec(clean, args:=ids)
            Leave(main)
        End Try
    End Sub
    ' Enter in a status statement's contractor box (Form_soratvazyat) left empty is refused with
    ' the message, and the statement keeps the contractor it was saved with.
    <Fact>
    Public Sub EmptyContractorKeepsTheStatementsContractor()
        Const sheet As Integer = 9603
        Dim ids As Object() = {"@y", Year, "@s", sheet, "@d", ThisShamsiYear & "/01/15"}
        Dim clean As String = "delete from soratVazyat1 where salmali=@y and code_s=@s and code_dy='0'; delete from soratVazyat2 where salmali=@y and code_s=@s and code_dy='0'"
        Dim main = MainWindow()
        Dim seen As New List(Of String)
        Try
            Exec(clean, args:=ids)
            Exec("insert into soratVazyat1 (salmali,code_s,date_s,sharh,code_h,code_g,code_k,code_m,code_t,code_t2,IdSanad,RSanad,mab_peyman,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@d,N'تعمیر ساختمان','301001',3,1,1,0,0,NULL,0,250000,'0','0','0','0','0')", args:=ids)
            Exec("insert into soratVazyat2 (salmali,code_s,r,mab_bad,sharh_articl,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,1,0,N'','0','0','0','0','0')", args:=ids)
            seen.AddRange(Working(Item(main, "صورتوضعیتToolStripMenuItem"), "Form_soratvazyat",
                                  Sub(f)
                                      Ctl(Of Control)(f, "TextBox1").Text = sheet.ToString()
                                      Dim contractor = Ctl(Of Control)(f, "TIdBank")
                                      seen.Add("shown: " & contractor.Text)
                                      contractor.Text = ""
                                      Key(contractor, Keys.Enter)
                                  End Sub))
            Dim code_h As String = Query("select code_h from soratVazyat1 where salmali=@y and code_s=@s and code_dy='0'", args:=ids).Rows(0)(0).ToString().Trim()
            Assert.True(code_h = "301001", code_h & " / " & String.Join(" / ", seen))
        Finally
            Exec(clean, args:=ids)
            Leave(main)
        End Try
    End Sub
End Class
