Imports System.Reflection
Imports Miritor

' The chart of accounts (تعریف حساب), opened from the banks window as a person does.
Partial Public Class PayrollTests
    ' The current year's code, as Register numbers the council's years.
    Const ChartYear As Integer = 2

    ' An active detail account of a bank (1/12/1) whose cheque book the accounting program defined
    ' is refused on delete with the cheque-book message, and stays in the chart.
    <Fact>
    Public Sub DetailAccountWithAChequeBookIsNotDeleted()
        Dim code As Integer = New Random().Next(100, 999)
        BankAccount(1, code)
        Query("insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,1,@p2,'1',N'دسته چک','100001','100050',50,'0','0','0','0',@p1)", ChartYear, Scope, code)
        Chart(Sub(f)
                  Pick(f, "1")
                  ClickRow(Field(Of DataGridView)(f, "DataGridView4"), 0, CStr(code))
                  Click(f, "ToolStripButton1")
              End Sub)
        Assert.Contains(Shown, Function(m) m.Contains("دسته چک"))
        Assert.Equal(1, Query("select code_t from tafsili_hasab where salmali=@p0 and code_g=1 and code_k=12 and code_m=1 and code_t=@p2 and code_dy=@p1", ChartYear, Scope, code).Rows.Count)
    End Sub

    ' F5 pressed in the code box on a bank's only detail account (1/12/2) deletes that account and
    ' nothing of the general level: the cash account (1/1), whose code the box proposes next, stays.
    <Fact>
    Public Sub F5OnADetailAccountLeavesTheGeneralLevel()
        BankAccount(2, 7)
        If Query("select code_k from kol_hasab where salmali=@p0 and code_g=1 and code_k=1 and code_dy=@p1", ChartYear, Scope).Rows.Count = 0 Then
            Query("insert into kol_hasab(salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,1,N'صندوق','101','0','0','0','0',@p1)", ChartYear, Scope)
        End If
        Chart(Sub(f)
                  Pick(f, "2")
                  ClickRow(Field(Of DataGridView)(f, "DataGridView4"), 0, "7")
                  KeyIn(f, "TextBoxX1", Keys.F5)
              End Sub)
        Assert.Equal(0, Query("select code_t from tafsili_hasab where salmali=@p0 and code_g=1 and code_k=12 and code_m=2 and code_t=7 and code_dy=@p1", ChartYear, Scope).Rows.Count)
        Assert.Equal(1, Query("select code_k from kol_hasab where salmali=@p0 and code_g=1 and code_k=1 and code_dy=@p1", ChartYear, Scope).Rows.Count)
    End Sub

    ' The council's assets group, its banks (1/12) and the bank's subsidiary m as the accounting
    ' program holds them this year, with an active detail account code under it.
    Private Shared Sub BankAccount(ByVal m As Integer, ByVal code As Integer)
        Session()
        Const keys As String = "'0','0','0','0',@p1"
        If Query("select code_g from goroh_hasab where salmali=@p0 and code_g=1 and code_dy=@p1", ChartYear, Scope).Rows.Count = 0 Then
            Query("insert into goroh_hasab(salmali,code_g,name_g,noe_h,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,N'دارایی ها',N'بدهکار','1'," & keys & ")", ChartYear, Scope)
            Query("insert into kol_hasab(salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,N'بانک ها','112'," & keys & ")", ChartYear, Scope)
        End If
        Query("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,code_h,g_fahal,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,@p2,N'حساب جاری',@p3,'0'," & keys & ")", ChartYear, Scope, m, "112" & m.ToString("000"))
        Query("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,code_h,g_fahal,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,12,@p2,@p3,N'بانک ملی',@p4,'0'," & keys & ")", ChartYear, Scope, m, code, "112" & m.ToString("000") & code.ToString("000"))
    End Sub

    ' The chart opened from the banks window with the code widths the accounting settings
    ' (Form_Tanzimat1) store (it clears a code wider than its level), the banks (1/12) picked,
    ' then act on the subsidiary level, and both windows closed.
    Private Shared Sub Chart(ByVal act As Action(Of Form_tarif_hasab))
        Exec(Fensaro.set_data.con_Sys, "update shercat set TedadKol='2',TedadMoein='3',TedadT1='3',TedadT2='3',TedadV2='3'")
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیبانکهاToolStripMenuItem")),
                    Window(Of A_Frm_Bank)(Sub(f) Click(f, "ButtonX5")),
                    Window(Of Form_tarif_hasab)(Sub(f)
                                                    Pick(f, "1")
                                                    Pick(f, "12")
                                                    act(f)
                                                    f.Close()
                                                End Sub),
                    Window(Of A_Frm_Bank)(Sub(f) f.Close()))
        Finally
            Exec(Fensaro.set_data.con_Sys, "update shercat set TedadKol=null,TedadMoein=null,TedadT1=null,TedadT2=null,TedadV2=null")
        End Try
    End Sub
End Class
