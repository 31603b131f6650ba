' Brings one payroll scope, picked out by the five codes code_a, code_sh, code_b, code_da and
' code_dy, up to a fixed set of definitions. It reads and writes many tables through
' objDbfunctions.FunQry, plus a few parameterized SqlCommand inserts. The work runs in guarded
' stages: a benefit definition is added only when it is absent, a batch of renames runs only when
' the target karkard name is absent, and everything after the khososiat check returns early when
' that check finds a row. Later stages depend on earlier ones, chiefly the account number left in
' i_code_hesab_34 and the kosorat and taahodat rows renamed before their computation rows are
' inserted. The last step passes the same five codes to SabtPhishfarzPayDeh1398.
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class set_data


    ''' <summary>
    ''' Takes the five scope codes as strings and splices them into each scoped filter, so all five
    ''' must be supplied together; every scoped query matches on all of them. The method returns
    ''' nothing, and its result is the set of rows it leaves in the database.
    ''' </summary>
    Public Shared Sub SabtPhishfarzPayDehNew(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
        ' The three tables are only holders: each is replaced by the result of a later FunQry
        ' call, so their first instances are never read.
        Dim ds01, ds02, dss01 As New DataTable
        Dim name_m As String = ""

        ' Every .FunQry call below goes through objDbfunctions and passes DataType.DataTable,
        ' including the insert, update and delete statements, whose returned tables are discarded.
        With objDbfunctions


            ' Stage one looks for the benefit named in the literal within this scope. Only when no
            ' row matches are the definition, its two account links and its two khososiat rows
            ' created, so running the method again does not duplicate them.
            dss01 = .FunQry("select  name_mazaya from p_av_moarefi_mazaya where name_mazaya=N'هزینه سفر'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
            If dss01.Rows.Count < 1 Then
                ' ma becomes the new row's olaviat and the numeric suffix of its parameter.
                Dim ma As Integer = 1

                ' MAX over a scope with no rows still returns one row holding NULL; ToString turns
                ' it into an empty string and Val gives 0, so ma ends as 1. With a highest
                ' existing olaviat of 7, ma is 8.
                ds02 = .FunQry(" select max( olaviat) from                 p_av_moarefi_mazaya where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", Fensaro.ClsFunction.DataType.DataTable)
                If ds02.Rows.Count > 0 Then
                    ma = Val(ds02.Rows(0).Item(0).ToString) + 1
                End If

                ' Inserts the definition through INSERT ... SELECT of constants. parameter is
                ' built in SQL as 'Mazaya' joined to ma, so ma = 8 stores olaviat 8 and parameter
                ' Mazaya8. The account fields code_t 1, code_m 2, code_k 1 and code_g 7 are
                ' repeated in the two inserts that follow.
                .FunQry("insert into    p_av_moarefi_mazaya(name_mazaya,noe_mazaya,code_t,code_m,code_k,code_g,sabt,flag,olaviat,parameter,SysFensaro,sort,noe_pay,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'هزینه سفر' as name_mazaya,N'ورودی'  as  noe_mazaya,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as sabt, '0' as flag,'" & ma & "' as  olaviat, 'Mazaya'+'" & ma & "'   as parameter, '1' as SysFensaro, '25' as sort,'0' as  noe_pay, '1' as code_t2,'0' as  code_v1,'0' as  code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", Fensaro.ClsFunction.DataType.DataTable)
                ' Adds the account link for code_estekhdam 1; the next line adds the same link for
                ' code_estekhdam 3, matching the two khososiat rows created below.
                .FunQry("insert into          p_mazaya_estekhdam_hesab(name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'هزینه سفر' as name_mazaya,'1' as   code_estekhdam,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as code_t2,'0' as  code_v1, '0' as code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry("insert into          p_mazaya_estekhdam_hesab(name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'هزینه سفر' as name_mazaya,'3' as   code_estekhdam,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as code_t2,'0' as  code_v1, '0' as code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", Fensaro.ClsFunction.DataType.DataTable)

                Dim ma1 As Integer = 1

                ' The next code_makhfi is one past the highest in p_av_mazaya_khososiat for this
                ' scope, or 1 when that table has no rows here.
                ds02 = .FunQry(" select max( code_makhfi) from    p_av_mazaya_khososiat where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", Fensaro.ClsFunction.DataType.DataTable)
                If ds02.Rows.Count > 0 Then
                    ma1 = Val(ds02.Rows(0).Item(0).ToString) + 1
                End If
                ' This insert has no column list, so the selected values must stay in the exact
                ' order of the table's columns; adding or reordering a column in
                ' p_av_mazaya_khososiat changes where each value lands. This row is for
                ' code_estekhdam 1 and takes ma1.
                .FunQry("insert into   p_av_mazaya_khososiat select N'هزینه سفر' as name_mazaya,'1' as  code_estekhdam, '" & ma1 & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'برمبنای روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", Fensaro.ClsFunction.DataType.DataTable)

                ' The code_estekhdam 3 row needs its own code_makhfi, so ma1 is incremented
                ' instead of queried again. A highest existing value of 4 gives 5 for the first
                ' row and 6 for this one.
                ma1 = ma1 + 1
                .FunQry("insert into   p_av_mazaya_khososiat select N'هزینه سفر' as name_mazaya,'3' as  code_estekhdam, '" & ma1 & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'برمبنای روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", Fensaro.ClsFunction.DataType.DataTable)

            End If


            ' Stage two is keyed on the new karkard name: when it already exists in this scope,
            ' none of the renames below run. Each update maps one old name to one new name, so a
            ' scope already converted would be left unchanged by them anyway.
            dss01 = .FunQry("select  name_karkard from p_av_karkard where name_karkard=N'کارکرد مآموریت کمتر از 50 کیلومتر'   and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
            If dss01.Rows.Count < 1 Then
                ' The same pair of karkard renames is applied to both p_av_karkard and
                ' p_av_karkard_khososiat, so both tables keep matching names.
                .FunQry(" update p_av_karkard  set name_karkard=N'کارکرد مآموریت کمتر از 50 کیلومتر'  where   name_karkard=N'کارکرد مآموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_av_karkard  set name_karkard=N'کارکرد مآموریت بیشتر از 50 کیلومتر' where   name_karkard=N'کارکرد مآموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_av_karkard_khososiat  set name_karkard=N'کارکرد مآموریت کمتر از 50 کیلومتر'  where   name_karkard=N'کارکرد مآموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_av_karkard_khososiat  set name_karkard=N'کارکرد مآموریت بیشتر از 50 کیلومتر' where   name_karkard=N'کارکرد مآموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)

                ' The benefit renames are repeated across p_av_moarefi_mazaya,
                ' p_mazaya_estekhdam_hesab and p_av_mazaya_khososiat, which share name_mazaya as
                ' the common value; leaving out one table would keep its rows under the old name.
                .FunQry(" update p_av_moarefi_mazaya  set name_mazaya=N'حق ماموریت بیشتر از 50 کیلومتر' where name_mazaya=N'حق ماموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_mazaya_estekhdam_hesab  set name_mazaya=N'حق ماموریت بیشتر از 50 کیلومتر' where name_mazaya=N'حق ماموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_av_mazaya_khososiat  set name_mazaya=N'حق ماموریت بیشتر از 50 کیلومتر' where name_mazaya=N'حق ماموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_av_moarefi_mazaya  set name_mazaya=N'حق ماموریت کمتر از 50 کیلومتر' where name_mazaya=N'حق ماموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_mazaya_estekhdam_hesab  set name_mazaya=N'حق ماموریت کمتر از 50 کیلومتر'  where name_mazaya=N'حق ماموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_av_mazaya_khososiat  set name_mazaya=N'حق ماموریت کمتر از 50 کیلومتر'  where name_mazaya=N'حق ماموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)

                ' Besides renaming, these two updates replace tarjome_ebarat_mohasabati, the
                ' tilde-separated display text of the formula, which contains the renamed karkard
                ' name. ebarat_mohasabati itself is not touched. Digits are split one per token,
                ' so ~1~.~5 is read as 1.5.
                .FunQry(" update     p_avmazaya_mohasebat  set  tarjome_ebarat_mohasabati=N'~(~5~0~5~6~2~7~ضربدر~کارکرد ماه~)~ضربدر~کارکرد مآموریت بیشتر از 50 کیلومتر~ضربدر~3~تقسیم بر~1~0~0' ,name_mazaya=N'حق ماموریت بیشتر از 50 کیلومتر' where name_mazaya=N'حق ماموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update     p_avmazaya_mohasebat  set tarjome_ebarat_mohasabati=N'~(~5~0~5~6~2~7~ضربدر~کارکرد ماه~)~ضربدر~کارکرد مآموریت کمتر از 50 کیلومتر~ضربدر~1~.~5~تقسیم بر~1~0~0' ,name_mazaya=N'حق ماموریت کمتر از 50 کیلومتر' where name_mazaya=N'حق ماموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                ' p_Ev_Etelaate_Mahane holds the karkard names followed by an added suffix in its
                ' name column, so both the old and the new names here carry that suffix.
                .FunQry(" update       p_Ev_Etelaate_Mahane  set name=N'کارکرد مآموریت کمتر از 50 کیلومتر _ روز' where name=N'کارکرد مآموریت بدون بیتوته _ روز' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update       p_Ev_Etelaate_Mahane  set name=N'کارکرد مآموریت بیشتر از 50 کیلومتر _ روز' where name=N'کارکرد مآموریت با بیتوته _ روز' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.ClsFunction.DataType.DataTable)
                ' p_M_Mohasebe_Hogog and p_M_Mohasebe_Moavage keep the name in name_amalkar rather
                ' than name_mazaya, so the two benefit renames are applied to that column.
                .FunQry(" update     p_M_Mohasebe_Hogog  set name_amalkar=N'حق ماموریت بیشتر از 50 کیلومتر' where name_amalkar=N'حق ماموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update     p_M_Mohasebe_Hogog  set name_amalkar=N'حق ماموریت کمتر از 50 کیلومتر' where name_amalkar=N'حق ماموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_M_Mohasebe_Moavage  set name_amalkar=N'حق ماموریت بیشتر از 50 کیلومتر' where name_amalkar=N'حق ماموریت با بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Fensaro.ClsFunction.DataType.DataTable)
                .FunQry(" update p_M_Mohasebe_Moavage  set name_amalkar=N'حق ماموریت کمتر از 50 کیلومتر' where name_amalkar=N'حق ماموریت بدون بیتوته' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.ClsFunction.DataType.DataTable)

            End If


            ' Stage three gate: when this scope already has a khososiat row for the benefit named
            ' in the literal with the given sale_sodor, Exit Sub skips every later stage,
            ' including the call to SabtPhishfarzPayDeh1398 at the end.
            ds01 = .FunQry("select name_mazaya from   p_av_mazaya_khososiat where   sale_sodor='1398' and   (name_mazaya = N'اضافه کاری')  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
            If ds01.Rows.Count > 0 Then
                Exit Sub
            End If

            ' i_code_hesab_34 holds a moein code_m under code_g 3 and code_k 16. It starts at 2,
            ' is replaced by the found account's code_m when one exists, and otherwise by whatever
            ' the loop below last computed. Its final value is written into p_shobe's code_m
            ' further down.
            Dim i_code_hesab_34 As Integer = 2
            ' When this moein name already exists in any fiscal year of the scope, the first row's
            ' code_m is used and no accounts are created.
            ds01 = .FunQry("select code_m from moein_hasab where name_m=N'سپرده بر حقوق' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
            If ds01.Rows.Count > 0 Then
                i_code_hesab_34 = Val(ds01.Rows(0).Item(0).ToString)
            Else


                Dim dst As New DataTable
                ' Otherwise the kol and moein accounts are created once for each fiscal year
                ' listed in sal_mali for this scope. With no sal_mali rows the loop does nothing
                ' and i_code_hesab_34 stays 2.
                dst = .FunQry("select code from sal_mali where    code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)

                For i = 0 To dst.Rows.Count - 1

                    ' These inserts bypass FunQry and use a parameterized SqlCommand on
                    ' Fensaro.ClsFunction.setcon, so their values are bound as parameters instead
                    ' of being spliced into the SQL text.
                    Dim command As New SqlClient.SqlCommand

                    command.Connection = Fensaro.ClsFunction.setcon

                    command.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"

                    ' salmali is the sal_mali code passed through Val, so a non-numeric code
                    ' becomes 0.
                    command.Parameters.AddWithValue("@salmali", Val(dst.Rows(i).Item(0).ToString))
                    command.Parameters.AddWithValue("@code_g", 3)
                    command.Parameters.AddWithValue("@code_k", 16)
                    command.Parameters.AddWithValue("@name_k", "ساير بستانکاران")
                    command.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                    ' code_h comes from Form_tarif_hasab.code_hasab, given group 3, kol 16 and
                    ' zeros for the lower levels.
                    command.Parameters.AddWithValue("@code_h", Trim(Trim(Form_tarif_hasab.code_hasab(3, 16, 0, 0, 0))))
                    command.Parameters.AddWithValue("@sharh", "")
                    command.Parameters.AddWithValue("@code_a", code_a)
                    command.Parameters.AddWithValue("@code_sh", code_sh)
                    command.Parameters.AddWithValue("@code_b", code_b)
                    command.Parameters.AddWithValue("@code_da", code_da)
                    command.Parameters.AddWithValue("@code_dy", code_dy)
                    command.Parameters.AddWithValue("@DateSabt", "1397/01/01")

                    ' Any exception from the kol insert is caught and dropped, so the loop goes on
                    ' to the moein checks for the same year whether or not the row was written.
                    Try
                        command.ExecuteNonQuery()


                    Catch ex As Exception

                    End Try
                    ' Each moein name is checked per fiscal year, so a year that already has it is
                    ' skipped while other years still get it.
                    ds01 = .FunQry("select code_m from moein_hasab where salmali='" & Val(dst.Rows(i).Item(0).ToString) & "' and name_m=N'رند حقوق' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    If ds01.Rows.Count < 1 Then
                        ' The next code_m is one past the highest under code_g 3 and code_k 16 in
                        ' that year; code_m is compared with the string literal '0'. With a
                        ' highest of 5 the new account gets 6. If the year has no such rows, MAX
                        ' yields NULL, Val gives 0, and code_m becomes 1.
                        ds01 = .FunQry("select max(code_m) from moein_hasab where salmali='" & Val(dst.Rows(i).Item(0).ToString) & "' and code_m>'0' and  code_g='3' and code_k='16'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                        If ds01.Rows.Count > 0 Then
                            i_code_hesab_34 = Val(ds01.Rows(0).Item(0).ToString) + 1
                        End If


                        Dim command_moeen As New SqlClient.SqlCommand
                        Dim i_code_hesab As String
                        command_moeen.Connection = Fensaro.ClsFunction.setcon
                        ' The moein table spells the nature column maheat_h while kol_hasab uses
                        ' mahiat_h; each insert must keep its own table's spelling.
                        command_moeen.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                        command_moeen.Parameters.AddWithValue("@salmali", Val(dst.Rows(i).Item(0).ToString))
                        command_moeen.Parameters.AddWithValue("@code_g", 3)
                        command_moeen.Parameters.AddWithValue("@code_k", 16)
                        command_moeen.Parameters.AddWithValue("@code_m", i_code_hesab_34)
                        command_moeen.Parameters.AddWithValue("@name_m", "رند حقوق")
                        command_moeen.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                        command_moeen.Parameters.AddWithValue("@g_fahal", 0)
                        ' The account code string is built from the same group, kol and new
                        ' code_m, so code_h stays consistent with code_m.
                        i_code_hesab = Trim(Form_tarif_hasab.code_hasab(3, 16, i_code_hesab_34, 0, 0))
                        command_moeen.Parameters.AddWithValue("@code_h", i_code_hesab)
                        command_moeen.Parameters.AddWithValue("@sharh", "")
                        command_moeen.Parameters.AddWithValue("@code_a", code_a)
                        command_moeen.Parameters.AddWithValue("@code_sh", code_sh)
                        command_moeen.Parameters.AddWithValue("@code_b", code_b)
                        command_moeen.Parameters.AddWithValue("@code_da", code_da)
                        command_moeen.Parameters.AddWithValue("@code_dy", code_dy)
                        command_moeen.Parameters.AddWithValue("@code_boje", "")
                        command_moeen.Parameters.AddWithValue("@DateSabt", "1397/01/01")


                        ' A failed moein insert is likewise caught and dropped, and the loop
                        ' continues with the second account for the same year.
                        Try
                            command_moeen.ExecuteNonQuery()

                        Catch ex As Exception

                        End Try
                    End If

                    ' The second account is handled the same way. Because MAX is read again after
                    ' the first insert, it takes the next number: 7 when the first took 6. The
                    ' value i_code_hesab_34 holds after the last year is the one p_shobe receives
                    ' below.
                    ds01 = .FunQry("select code_m from moein_hasab where salmali='" & Val(dst.Rows(i).Item(0).ToString) & "' and name_m=N'سپرده بر حقوق' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    If ds01.Rows.Count < 1 Then
                        ds01 = .FunQry("select max(code_m) from moein_hasab where salmali='" & Val(dst.Rows(i).Item(0).ToString) & "' and code_m>'0' and  code_g='3' and code_k='16'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                        If ds01.Rows.Count > 0 Then
                            i_code_hesab_34 = Val(ds01.Rows(0).Item(0).ToString) + 1
                        End If

                        Dim command_moeen12 As New SqlClient.SqlCommand
                        Dim i_code_hesab As String
                        command_moeen12.Connection = Fensaro.ClsFunction.setcon
                        command_moeen12.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                        command_moeen12.Parameters.AddWithValue("@salmali", Val(dst.Rows(i).Item(0).ToString))
                        command_moeen12.Parameters.AddWithValue("@code_g", 3)
                        command_moeen12.Parameters.AddWithValue("@code_k", 16)
                        command_moeen12.Parameters.AddWithValue("@code_m", i_code_hesab_34)
                        command_moeen12.Parameters.AddWithValue("@name_m", "سپرده بر حقوق")
                        command_moeen12.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                        command_moeen12.Parameters.AddWithValue("@g_fahal", 0)
                        i_code_hesab = Trim(Form_tarif_hasab.code_hasab(3, 16, i_code_hesab_34, 0, 0))
                        command_moeen12.Parameters.AddWithValue("@code_h", i_code_hesab)
                        command_moeen12.Parameters.AddWithValue("@sharh", "")
                        command_moeen12.Parameters.AddWithValue("@code_a", code_a)
                        command_moeen12.Parameters.AddWithValue("@code_sh", code_sh)
                        command_moeen12.Parameters.AddWithValue("@code_b", code_b)
                        command_moeen12.Parameters.AddWithValue("@code_da", code_da)
                        command_moeen12.Parameters.AddWithValue("@code_dy", code_dy)
                        command_moeen12.Parameters.AddWithValue("@code_boje", "")
                        command_moeen12.Parameters.AddWithValue("@DateSabt", "1397/01/01")
                        Try
                            command_moeen12.ExecuteNonQuery()

                        Catch ex As Exception

                        End Try


                    End If
                Next

            End If


            ' Stage four creates a shobe and a sazeman with the literal name only when no shobe of
            ' that name exists in the scope.
            ds01 = .FunQry("select code_shobe from p_shobe where name_shobe=N'پس انداز' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
            If ds01.Rows.Count < 1 Then
                ' Both are strings set from the integer 5. That value survives only if a MAX query
                ' returns no row at all, because a NULL maximum still gives Val 0 plus 1, that is
                ' "1".
                Dim code_sazeman_new As String = 5
                Dim code_shob_new As String = 5
                ds01 = .FunQry("select max(code_shobe) from p_shobe where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                If ds01.Rows.Count > 0 Then
                    ' With a highest code_shobe of 7 the new code is "8"; the numeric sum is
                    ' converted to its string form on assignment.
                    code_shob_new = Val(ds01.Rows(0).Item(0).ToString) + 1
                End If


                ds01 = .FunQry("select max(code_sazeman) from p_sazeman where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                If ds01.Rows.Count > 0 Then
                    code_sazeman_new = Val(ds01.Rows(0).Item(0).ToString) + 1
                End If
                ' The new shobe takes code_m from i_code_hesab_34, with code_k 16 and code_g 3.
                ' This ties it to the moein account found or created above.
                .FunQry("   INSERT [dbo].[p_shobe] ([code_shobe], [name_shobe], [code_t], [code_m], [code_k], [code_g], [code_egtesadi], [shomare_sabt], [address], [sabt], [shomare_shobe], [flag], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'" & code_shob_new & "', N'پس انداز', 0, N'" & i_code_hesab_34 & "', 16, 3, CAST(0 AS Numeric(18, 0)), CAST(0 AS Numeric(18, 0)), N'', 1, N'', 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
                ' The sazeman row points at the new shobe through code_shobe = code_shob_new.
                .FunQry("   INSERT [dbo].[p_sazeman] ([code_sazeman], [name_sazeman], [code_shobe], [sabt], [geyre_faal], [noe], [flag], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'" & code_sazeman_new & "', N'پس انداز', N'" & code_shob_new & "', 1, 0, N'هیچکدام', 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            End If

            ' From here on the inserts run on every call that passes the earlier gate, with no
            ' existence check. The kosorat definition uses olaviat 16 and parameter kosorat16. Its
            ' khososiat rows cover code_estekhdam 1 and 3, and its account links cover 1 through
            ' 4.
            .FunQry("   INSERT [dbo].[p_av_moarefi_kosorat] ([name_kosorat], [noe_kosorat], [code_t], [code_m], [code_k], [code_g], [code_sazeman], [sabt], [flag], [olaviat], [parameter], [sort], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', N'حکمی', 0, 0, 0, 0, 5, 1, 0, 16, N'kosorat16', CAST(21 AS Numeric(18, 0)), 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_av_kosorat_khososiat] ([name_kosorat], [code_estekhdam], [code_makhfi], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [mabnaye_mohasebe], [maliat], [anbashtgar], [entegal], [estegrar], [sabt], [geyre_faal], [sal_etabar], [mah_etabar], [moavage_sale_jari], [moavage_na_pazir], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 1, 1, 1397, 1, 1397, 1, N'هیچکدام', 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_kosorat_estekhdam_hesab] ([name_kosorat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 1, 0, 0, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_kosorat_estekhdam_hesab] ([name_kosorat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 2, 0, 0, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_kosorat_estekhdam_hesab] ([name_kosorat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 3, 0, 0, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_kosorat_estekhdam_hesab] ([name_kosorat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 4, 0, 0, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_av_kosorat_khososiat] ([name_kosorat], [code_estekhdam], [code_makhfi], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [mabnaye_mohasebe], [maliat], [anbashtgar], [entegal], [estegrar], [sabt], [geyre_faal], [sal_etabar], [mah_etabar], [moavage_sale_jari], [moavage_na_pazir], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 3, 1, 1397, 1, 1397, 1, N'هیچکدام', 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)

            ' The taahodat definition mirrors the kosorat one with olaviat 14 and parameter
            ' taahodat14. Its account fields code_t 2, code_m 1, code_k 1, code_g 7 and code_t2 6
            ' are repeated in its four account-link rows.
            .FunQry("   INSERT [dbo].[p_av_moarefi_taahodat] ([name_taahodat], [noe_taahodat], [code_t], [code_m], [code_k], [code_g], [code_sazeman], [sabt], [flag], [olaviat], [parameter], [sort], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', N'حکمی', 2, 1, 1, 7, 5, 1, 0, 14, N'taahodat14', CAST(25 AS Numeric(18, 0)), 6, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_taahodat_estekhdam_hesab] ([name_taahodat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 1, 2, 1, 1, 7, 6, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_taahodat_estekhdam_hesab] ([name_taahodat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 2, 2,1 , 1, 7, 6, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_taahodat_estekhdam_hesab] ([name_taahodat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 3, 2, 1 , 1, 7, 6, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_taahodat_estekhdam_hesab] ([name_taahodat], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 4, 2, 1 , 1, 7, 6, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_av_taahodat_khososiat] ([name_taahodat], [code_estekhdam], [code_makhfi], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [mabnaye_mohasebe], [maliat], [anbashtgar], [entegal], [estegrar], [sabt], [geyre_faal], [sal_etabar], [mah_etabar], [moavage_sale_jari], [moavage_na_pazir], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 1, 1, 1397, 1, 1397, 1, N'هیچکدام', 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("   INSERT [dbo].[p_av_taahodat_khososiat] ([name_taahodat], [code_estekhdam], [code_makhfi], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [mabnaye_mohasebe], [maliat], [anbashtgar], [entegal], [estegrar], [sabt], [geyre_faal], [sal_etabar], [mah_etabar], [moavage_sale_jari], [moavage_na_pazir], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'سپرده بر حقوق', 3, 1, 1397, 1, 1397, 1, N'هیچکدام', 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)

            ' These deletes, and the renames that follow, match on the name alone with no scope
            ' codes, so they change rows in every scope, not only the one passed in.
            .FunQry("delete from p_av_moarefi_mazaya where name_mazaya=N'پس انداز' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("delete from p_av_mazaya_khososiat where name_mazaya=N'پس انداز' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("delete from p_mazaya_estekhdam_hesab where name_mazaya=N'پس انداز' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry("delete from p_Ev_Ahkam_Hogog where name_mazaya=N'پس انداز' ", Fensaro.ClsFunction.DataType.DataTable)

            ' This renames the kosorat and taahodat rows just inserted to the name cleared by the
            ' deletes and switches noe to the other literal. It must come after both the inserts
            ' and the deletes, since the computation rows inserted next use the new name.
            .FunQry(" update p_av_moarefi_kosorat set name_kosorat=N'پس انداز',noe_kosorat=N'محاسباتی' where name_kosorat=N'سپرده بر حقوق' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" update p_kosorat_estekhdam_hesab set name_kosorat=N'پس انداز' where name_kosorat=N'سپرده بر حقوق' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" update p_av_kosorat_khososiat set name_kosorat=N'پس انداز' where name_kosorat=N'سپرده بر حقوق' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" update p_av_moarefi_taahodat set name_taahodat=N'پس انداز',noe_taahodat=N'محاسباتی' where name_taahodat=N'سپرده بر حقوق' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" update p_taahodat_estekhdam_hesab set name_taahodat=N'پس انداز' where name_taahodat=N'سپرده بر حقوق' ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" update p_av_taahodat_khososiat set name_taahodat=N'پس انداز' where name_taahodat=N'سپرده بر حقوق' ", Fensaro.ClsFunction.DataType.DataTable)


            ' Computation rows are added for code_estekhdam 1 and 3 of both kosorat and taahodat.
            ' ebarat_mohasabati is a tilde-separated token list with one digit per token, here 5 *
            ' Mazaya1 / 100, so a Mazaya1 of 40,000,000 gives 2,000,000. tarjome_ebarat_mohasabati
            ' is the same list with words in place of the operators and the parameter.
            .FunQry(" INSERT [dbo].[p_avkosorat_mohasebat] ([name_kosorat], [code_estekhdam], [code_khososiat], [ebarat_mohasabati], [tarjome_ebarat_mohasabati], [ebarat_sharti], [tarjome_ebarat_sharti], [sabt], [mab_hadagal_bime], [mab_hadaksar_bime], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'پس انداز', 1, 1, N'~5~*~ Mazaya1~/~1~0~0', N'~5~ضربدر~حقوق مبنا~تقسیم بر~1~0~0', N'', N'', 1, CAST(0 AS Numeric(18, 0)), CAST(0 AS Numeric(18, 0)), N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_avtaahodat_mohasebat] ([name_taahodat], [code_estekhdam], [code_khososiat], [ebarat_mohasabati], [tarjome_ebarat_mohasabati], [ebarat_sharti], [tarjome_ebarat_sharti], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'پس انداز', 1, 1, N'~5~*~ Mazaya1~/~1~0~0', N'~5~ضربدر~حقوق مبنا~تقسیم بر~1~0~0', N'', N'', 1, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "') ", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_avkosorat_mohasebat] ([name_kosorat], [code_estekhdam], [code_khososiat], [ebarat_mohasabati], [tarjome_ebarat_mohasabati], [ebarat_sharti], [tarjome_ebarat_sharti], [sabt], [mab_hadagal_bime], [mab_hadaksar_bime], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'پس انداز', 3, 1, N'~5~*~ Mazaya1~/~1~0~0', N'~5~ضربدر~حقوق مبنا~تقسیم بر~1~0~0', N'', N'', 1, CAST(0 AS Numeric(18, 0)), CAST(0 AS Numeric(18, 0)), N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_avtaahodat_mohasebat] ([name_taahodat], [code_estekhdam], [code_khososiat], [ebarat_mohasabati], [tarjome_ebarat_mohasabati], [ebarat_sharti], [tarjome_ebarat_sharti], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'پس انداز', 3, 1, N'~5~*~ Mazaya1~/~1~0~0', N'~5~ضربدر~حقوق مبنا~تقسیم بر~1~0~0', N'', N'', 1, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "') ", Fensaro.ClsFunction.DataType.DataTable)


            ' All bracket and table rows for the scope are deleted first, so the inserts below
            ' replace them instead of adding to them.
            .FunQry(" delete from p_jadval_peyvastmaliat  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)

            .FunQry(" delete from p_jadvale_maliati  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
            ' Brackets come in pairs per code_makhfi. Code 3 has nerkh 0 from 1 to 23000000 and
            ' nerkh 5 from 23000000 to 999999999999; code 4 has the same bounds with nerkh 0 and
            ' 10. 23000000 is both the upper bound of the first row and the lower bound of the
            ' second.
            .FunQry(" INSERT [dbo].[p_jadval_peyvastmaliat] ([code_makhfi], [code_peyvast], [mablag_az], [mablag_ta], [nerkh], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (3, 1, CAST(1 AS Numeric(18, 0)), CAST(23000000 AS Numeric(18, 0)), 0, 1, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_jadval_peyvastmaliat] ([code_makhfi], [code_peyvast], [mablag_az], [mablag_ta], [nerkh], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (3, 2, CAST(23000000 AS Numeric(18, 0)), CAST(999999999999 AS Numeric(18, 0)), 5, 1, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_jadval_peyvastmaliat] ([code_makhfi], [code_peyvast], [mablag_az], [mablag_ta], [nerkh], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (4, 1, CAST(1 AS Numeric(18, 0)), CAST(23000000 AS Numeric(18, 0)), 0, 1, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_jadval_peyvastmaliat] ([code_makhfi], [code_peyvast], [mablag_az], [mablag_ta], [nerkh], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (4, 2, CAST(23000000 AS Numeric(18, 0)), CAST(999999999999 AS Numeric(18, 0)), 10, 1, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)

            ' The two table headers carry code_makhfi 3 and 4, the same values as the bracket rows
            ' above, with code_gorohe_maliati 1 and 2.
            .FunQry(" INSERT [dbo].[p_jadvale_maliati] ([tarikh_ejra], [name_jadval], [code_gorohe_maliati], [sabt], [flag], [code_makhfi], [tarikh_sodor], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'1397/01/01', N'جدول گروه50 درصدی97 ', 1, 1, 0, 3, N'1397/01/01', N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            .FunQry(" INSERT [dbo].[p_jadvale_maliati] ([tarikh_ejra], [name_jadval], [code_gorohe_maliati], [sabt], [flag], [code_makhfi], [tarikh_sodor], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'1397/01/01', N'جدول مالیاتی سال 97 ',2, 1, 0, 4, N'1397/01/01', N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')", Fensaro.ClsFunction.DataType.DataTable)
            ' Rewrites the named benefit's formula for code_estekhdam 3 in every scope, since the
            ' filter has no scope codes: (Mazaya2 + Mazaya1 + Mazaya5 + Mazaya3) / 160 * karkard3.
            ' A sum of 32,000,000 with karkard3 of 10 gives 200,000 * 10 = 2,000,000. The
            ' expression and its display text are set together so they stay in step.
            .FunQry(" update p_avmazaya_mohasebat set ebarat_mohasabati='~(~(~ Mazaya2~+~ Mazaya1~+~ Mazaya5~+~ Mazaya3~)~/~1~6~0~)~*~ karkard3',tarjome_ebarat_mohasabati='~(~(~حقوق پایه~بعلاوه~حقوق مبنا~بعلاوه~فوق العاده شغل~بعلاوه~افزایش سنواتی~)~تقسیم بر~1~6~0~)~ضربدر~کارکرد اضافه کاری' where code_estekhdam = '3'  AND (name_mazaya = N'اضافه کاری') ", Fensaro.ClsFunction.DataType.DataTable)

            ' Runs last with the same five codes, after every stage above; it is not reached when
            ' the early Exit Sub fires.
            SabtPhishfarzPayDeh1398(code_a, code_sh, code_b, code_da, code_dy)

        End With

    End Sub






End Class
