Imports System.Data.SqlClient

' The warehouse value that closing the year (Form_bastan_hasab_a) books: new1 clears the last
' result, hasab leaves this year's closing stock value in mab_kardaks1.Expr1.
Partial Class Form_gozaresh_Anbardaria
    Public Sub new1()
        objDbfunctions.FunQry("delete from mab_kardaks1", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' Stock value from the stock card view kardaks_kala (Expr2 is the document kind): opening stock
    ''' (1), warehouse receipts (2), purchases (3) and sales returns (5) add their amounts; sales (6),
    ''' purchase returns (7), internal consumption (9) and issues (10) take theirs away. Transfers
    ''' between warehouses (4, 8) leave the whole unchanged.
    ''' </summary>
    Public Sub hasab()
        Using cmd As New SqlCommand("insert into mab_kardaks1 (Expr1) select isnull(sum(case when Expr2 in (1,2,3,5) then mablag_kol when Expr2 in (6,7,9,10) then -mablag_kol else 0 end),0) from kardaks_kala where salmali=@salmali", Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmali", Val(codesalmali))
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
