' Copies rows of zirgroh_vabaste from the year before the one typed in TextBoxX1 into that year,
' keeping every column but salmali. Group 8 rows go first, and only when NoeMali is 1. All other
' groups follow in a second insert. Both inserts skip rows whose key already exists in the target
' year.
Option Compare Text

Imports DevComponents.DotNetBar

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Private Sub آپدیتوابستهسالقبلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles آپدیتوابستهسالقبلToolStripMenuItem.Click

        ' Val gives 0 for empty or non-numeric text, so nothing is copied; "1402" copies from 1401
        ' into 1402.
        If Val(TextBoxX1.Text) = 0 Then Exit Sub

        ' A group 8 row is copied only if its code_m3 is above zero and its code_m2 already exists
        ' in the target year under the same code_groh, code_m and code_m1.
        If set_narmafzar.NoeMali = 1 Then
            Dim SqlStr = " insert into zirgroh_vabaste   SELECT       " & Val(TextBoxX1.Text) & " as  salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy, code_groh, DateSabt, Ersal, code_boje, code_m1, code_m2, code_m3, sath, adamchapgovahi, sarfnazar, Darsadkhak, "
            SqlStr = SqlStr & "                        PrintOragM"
            SqlStr = SqlStr & "        FROM            zirgroh_vabaste as a"
            SqlStr = SqlStr & "        WHERE        (salmali = " & Val(TextBoxX1.Text) - 1 & " ) AND (code_groh = 8) AND (code_m3 >0) and code_m2 in(select code_m2 from   zirgroh_vabaste"
            SqlStr = SqlStr & "        where salmali=" & Val(TextBoxX1.Text) & "  and a.code_groh=code_groh and a.code_m=code_m and a.code_m1=code_m1)and code_m3 not in(select code_m3 from   zirgroh_vabaste"
            SqlStr = SqlStr & "         where salmali=" & Val(TextBoxX1.Text) & "  and a.code_groh=code_groh and a.code_m=code_m and a.code_m1=code_m1 and a.code_m2=code_m2  and a.code_m3=code_m3 )"
            objDbfunctions.FunQry(SqlStr, ClsFunction.DataType.DataTable)
        End If


        ' This runs for any NoeMali. The NOT IN subquery matches code_groh, code_m, code_m1,
        ' code_m2 and code_m3, so running it again adds no duplicate keys.
        Dim SqlStr1 = " insert into zirgroh_vabaste   SELECT       " & Val(TextBoxX1.Text) & " as  salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy, code_groh, DateSabt, Ersal, code_boje, code_m1, code_m2, code_m3, sath, adamchapgovahi, sarfnazar, Darsadkhak, "
        SqlStr1 = SqlStr1 & "                        PrintOragM"
        SqlStr1 = SqlStr1 & "        FROM            zirgroh_vabaste as a"
        SqlStr1 = SqlStr1 & "        WHERE        (salmali = " & Val(TextBoxX1.Text) - 1 & " ) AND (code_groh <> 8) and  code_m3 not in(select code_m3 from   zirgroh_vabaste"
        SqlStr1 = SqlStr1 & "         where salmali=" & Val(TextBoxX1.Text) & "  and a.code_groh=code_groh and a.code_m=code_m and a.code_m1=code_m1 and a.code_m2=code_m2  and a.code_m3=code_m3)"
        objDbfunctions.FunQry(SqlStr1, ClsFunction.DataType.DataTable)

    End Sub
End Class
