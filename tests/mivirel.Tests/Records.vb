' The user's own base records of a year, as its definition screens (tested in DefinitionTests)
' leave them: the year, a warehouse, a goods, an asset and a services group with one item each, and
' accounts (a requester and a consumer, and an asset account).
Module Records
    Public Const Anbar As Integer = 91

    Sub Base(Optional salmali As Integer = 901, Optional name As String = "1402")
        Connect()
        Sql("delete from FrmFlag")
        Sql("delete from sal_mali where code=@p0", salmali)
        Sql("insert into sal_mali (code, name, shoro, payan, code_dy) values (@p0, @p1, @p2, @p3, '')", salmali, name, name & "/01/01", name & "/12/29")
        mivirel.modPublic.namesalmali = "سال مالی :1402"
        For Each t In {"anbar", "groh_kala", "kala", "hasab_moein"}
            Sql("delete from " & t & " where salmali=@p0", salmali)
        Next
        Sql("insert into anbar (name, code, salmali) values (@p0, @p1, @p2)", "انبار مرکزی", Anbar, salmali)
        Sql("insert into groh_kala (code, name, salmali, amval, khadamat) values (1, @p0, @p1, 0, 0)", "مصالح", salmali)
        Sql("insert into groh_kala (code, name, salmali, amval, khadamat) values (2, @p0, @p1, 1, 0)", "اثاثیه", salmali)
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('1', '1', @p0, @p1, @p2, 11)", "سیمان", "کیسه", salmali)
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('2', '1', @p0, @p1, @p2, 21)", "میز", "عدد", salmali)
        Sql("insert into groh_kala (code, name, salmali, amval, khadamat) values (3, @p0, @p1, 0, 1)", "خدمات", salmali)
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('3', '1', @p0, @p1, @p2, 31)", "تعمیر موتورخانه", "مورد", salmali)
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (101, '1', @p0, @p1)", "واحد فنی", salmali)
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (101, '2', @p0, @p1)", "واحد خدمات", salmali)
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (102, '1', @p0, @p1)", "اثاثیه اداری", salmali)
    End Sub

    ''' <summary>Shows an earlier fiscal year, as the year menu (مدیریت سال مالی) does.</summary>
    Sub ChooseYear(code As Integer)
        Within(Of mivirel.Form_entakhab_salmali_a)(Sub() Item(Main, "sal_mali").PerformClick(),
            Sub(f)
                Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(0).Value & "") = code).Cells(0)
                Click(f, "ToolStripButton1")
            End Sub)
    End Sub
End Module
