Imports Miritor

' The chart of accounts (تعریف حساب), opened from the banks window as a person does.
Partial Public Class PayrollTests
    ' An active detail account of a bank (1/12/1) whose cheque book the accounting program defined
    ' is refused on delete with the cheque-book message, and stays in the chart.
    <Fact>
    Public Sub DetailAccountWithAChequeBookIsNotDeleted()
        Session()
        ' The current year's code, as Register numbers the council's years.
        Const yearId As Integer = 2
        Dim code As Integer = New Random().Next(100, 999)
        Const keys As String = "'0','0','0','0',@p1"
        If Query("select code_g from goroh_hasab where salmali=@p0 and code_g=1 and code_dy=@p1", yearId, Scope).Rows.Count = 0 Then
            Query("insert into goroh_hasab(salmali,code_g,name_g,noe_h,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,N'دارایی ها',N'بدهکار','1'," & keys & ")", yearId, Scope)
            Query("insert into kol_hasab(salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,N'بانک ها','112'," & keys & ")", yearId, Scope)
            Query("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,code_h,g_fahal,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,1,N'حساب های جاری','112001','0'," & keys & ")", yearId, Scope)
        End If
        Query("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,code_h,g_fahal,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,1,@p2,N'بانک ملی',@p3,'0'," & keys & ")", yearId, Scope, code, "112001" & code)
        Query("insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,1,@p2,'1',N'دسته چک','100001','100050',50," & keys & ")", yearId, Scope, code)
        ' The code widths the accounting settings (Form_Tanzimat1) store; the chart clears a code
        ' longer than its level's width.
        Exec(Fensaro.set_data.con_Sys, "update shercat set TedadKol='2',TedadMoein='3',TedadT1='3',TedadT2='3',TedadV2='3'")
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیبانکهاToolStripMenuItem")),
                    Window(Of A_Frm_Bank)(Sub(f) Click(f, "ButtonX5")),
                    Window(Of Form_tarif_hasab)(Sub(f)
                                                    Pick(f, "1")
                                                    Pick(f, "12")
                                                    Pick(f, "1")
                                                    ClickRow(Field(Of DataGridView)(f, "DataGridView4"), 0, CStr(code))
                                                    Click(f, "ToolStripButton1")
                                                    f.Close()
                                                End Sub),
                    Window(Of A_Frm_Bank)(Sub(f) f.Close()))
        Finally
            Exec(Fensaro.set_data.con_Sys, "update shercat set TedadKol=null,TedadMoein=null,TedadT1=null,TedadT2=null,TedadV2=null")
        End Try
        Assert.Contains(Shown, Function(m) m.Contains("دسته چک"))
        Assert.Equal(1, Query("select code_t from tafsili_hasab where salmali=@p0 and code_g=1 and code_k=12 and code_m=1 and code_t=@p2 and code_dy=@p1", yearId, Scope, code).Rows.Count)
    End Sub
End Class
