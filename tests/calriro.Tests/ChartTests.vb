Imports calriro

' The chart of accounts and the related (floating) accounts, from the accounting window.
Public Class ChartTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' "تعریف سرفصل حساب ها" opens on the year's account groups and closes again.
    <Fact>
    Public Sub ChartOpensOnTheGroupsAndCloses()
        Dim main = MainWindow()
        Dim shown As Form = Nothing
        Try
            Exec("delete from goroh_hasab where salmali=@y and code_dy='0'", args:={"@y", Year})
            Exec("insert into goroh_hasab (salmali,code_g,name_g,noe_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,N'دارایی ها',N'دائم','0','0','0','0','0')", args:={"@y", Year})
            Dim groups As New List(Of String)
            Working(Item(main, "تعریفسرفصلهایحسابداریToolStripMenuItem"), "Form_tarif_hasab",
                    Sub(f)
                        shown = f
                        groups.AddRange(Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value & ":" & Trim(r.Cells(1).Value & ""))))
                    End Sub)
            Assert.Equal({"1:دارایی ها"}, groups)
            Assert.False(shown.Visible)
        Finally
            Leave(main)
        End Try
    End Sub
End Class
