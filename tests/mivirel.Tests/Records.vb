' The user's own base records of the year, as its definition screens (tested in DefinitionTests)
' leave them: the year, a warehouse, a goods group and an asset group with one item each, and two
' accounts (a requester and a consumer, and an asset account).
Module Records
    Public Const Anbar As Integer = 91

    Sub Base()
        Connect()
        Sql("delete from FrmFlag")
        Sql("delete from sal_mali where code=@p0", CInt(Year))
        Sql("insert into sal_mali (code, name, shoro, payan) values (@p0, '1402', '1402/01/01', '1402/12/29')", CInt(Year))
        mivirel.modPublic.namesalmali = "سال مالی :1402"
        For Each t In {"anbar", "groh_kala", "kala", "hasab_moein"}
            Sql("delete from " & t & " where salmali=@p0", CInt(Year))
        Next
        Sql("insert into anbar (name, code, salmali) values (@p0, @p1, @p2)", "انبار مرکزی", Anbar, CInt(Year))
        Sql("insert into groh_kala (code, name, salmali, amval, khadamat) values (1, @p0, @p1, 0, 0)", "مصالح", CInt(Year))
        Sql("insert into groh_kala (code, name, salmali, amval, khadamat) values (2, @p0, @p1, 1, 0)", "اثاثیه", CInt(Year))
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('1', '1', @p0, @p1, @p2, 11)", "سیمان", "کیسه", CInt(Year))
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('2', '1', @p0, @p1, @p2, 21)", "میز", "عدد", CInt(Year))
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (101, '1', @p0, @p1)", "واحد فنی", CInt(Year))
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (101, '2', @p0, @p1)", "واحد خدمات", CInt(Year))
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (102, '1', @p0, @p1)", "اثاثیه اداری", CInt(Year))
    End Sub
End Module
