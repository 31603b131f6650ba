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
        Const closing As Integer = 9602
        Dim ids As Object() = {"@y", Year, "@c", closing, "@d", ThisShamsiYear & "/01/15"}
        Dim clean As String = "delete from SoratAglam1 where salmali=@y and code_dy='0'; delete from SoratAglam2 where salmali=@y and code_dy='0'; delete from sanad1 where salmali=@y and code_s=@c and code_dy='0'"
        Dim main = MainWindow()
        Dim seen As New List(Of String)
        Try
            Exec(clean, args:=ids)
            Account(Year, "بانک ملت", 1, 1, 4)
            seen.AddRange(Working(Item(main, "ToolStripMenuItem2"), "Form_sorataglam2",
                                  Sub(f)
                                      ' The sheet: its place of payment picked with F1, its description, and Enter, which writes it.
                                      Press(f, "NewToolStripButton")
                                      seen.AddRange(Working(New Action(Sub() Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)), "Form_entakhab_hasab_asli_vabaste",
                                                            Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "4")))
                                      TypeIn(f, "TextBox3", "خرید لوازم")
                                      Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                                      ' The year's accounts are closed; then a new description, and Enter.
                                      Exec("insert into sanad1 (salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,id,noe,barasi,tayid,code_a,code_sh,code_b,code_da,code_dy) values (@y,@c,@d,N'بستن حسابهای موقت',1,0,0,0,1,0,0,'0','0','0','0','0')", args:=ids)
                                      TypeIn(f, "TextBox3", "شرح تازه")
                                      Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                                  End Sub))
            Dim sheets = Query("select sharh from SoratAglam1 where salmali=@y and code_dy='0'", args:=ids)
            Assert.True(sheets.Rows.Count = 1, String.Join(" / ", seen))
            Dim sharh As String = sheets.Rows(0)(0).ToString().Trim()
            Assert.True(sharh = "خرید لوازم", sharh & " / " & String.Join(" / ", seen))
        Finally
            Exec(clean, args:=ids)
            Leave(main)
        End Try
    End Sub
    ' Enter in a status statement's contractor box (Form_soratvazyat) left empty is refused with
    ' the message, and the statement keeps the contractor it was written with.
    <Fact>
    Public Sub EmptyContractorKeepsTheStatementsContractor()
        Dim ids As Object() = {"@y", Year}
        Dim clean As String = "delete from soratVazyat1 where salmali=@y and code_dy='0'; delete from soratVazyat2 where salmali=@y and code_dy='0'"
        Dim main = MainWindow()
        Dim seen As New List(Of String)
        Try
            Exec(clean, args:=ids)
            Account(Year, "پیمانکار ساختمان", 3, 1, 5)
            seen.AddRange(Working(Item(main, "صورتوضعیتToolStripMenuItem"), "Form_soratvazyat",
                                  Sub(f)
                                      ' The statement: its contract amount, its contractor picked with F1, its description, and Enter, which writes it.
                                      Press(f, "NewToolStripButton")
                                      TypeIn(f, "TextBoxX4", "250000")
                                      Dim contractor = Ctl(Of Control)(f, "TIdBank")
                                      seen.AddRange(Working(New Action(Sub() Key(contractor, Keys.F1)), "Form_entakhab_hasab_asli_vabaste",
                                                            Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "3" AndAlso Bound(r, "code_m") = "5")))
                                      TypeIn(f, "TextBox3", "تعمیر ساختمان")
                                      Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                                      ' The contractor's box emptied, and Enter in it.
                                      contractor.Text = ""
                                      Key(contractor, Keys.Enter)
                                  End Sub))
            Dim statements = Query("select code_h from soratVazyat1 where salmali=@y and code_dy='0'", args:=ids)
            Assert.True(statements.Rows.Count = 1, String.Join(" / ", seen))
            Dim code_h As String = statements.Rows(0)(0).ToString().Trim()
            Assert.True(code_h = "301005", code_h & " / " & String.Join(" / ", seen))
        Finally
            Exec(clean, args:=ids)
            Leave(main)
        End Try
    End Sub
End Class
