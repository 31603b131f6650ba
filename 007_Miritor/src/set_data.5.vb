' Seeds one company scope, identified by the five codes code_a, code_sh, code_b, code_da and
' code_dy, with a fixed set of payroll configuration rows in one shared call. The work runs top to
' bottom in a single method: two bracketed tax tables, two deduction definitions with formulas,
' two work-time items, two allowance definitions, and twelve allowance detail rows, six of them
' with formulas. Each block first reads a MAX from its own table to pick the next key, then
' inserts rows numbered upward from it. Later formula strings embed the parameter names that
' earlier keys produced, so the block order matters. Everything is guarded by one existence check
' on the first tax table.
Imports System.Data.SqlClient
Imports ClsFunction
Partial Public Class set_data


    ''' <summary>
    ''' Takes the five scope codes as strings, and every row inserted below carries all five.
    ''' Nothing is returned. A call for a scope whose first tax table already exists inserts
    ''' nothing.
    ''' </summary>
    Public Shared Sub SabtPhishfarzPayDeh1398(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
        ' Each quote is doubled so the value can sit inside the single-quoted SQL literals built
        ' below. Every query uses these escaped copies, so this step must stay ahead of the first
        ' query.
        code_a = Replace(code_a, "'", "''")
        code_sh = Replace(code_sh, "'", "''")
        code_b = Replace(code_b, "'", "''")
        code_da = Replace(code_da, "'", "''")
        code_dy = Replace(code_dy, "'", "''")
        ' dtab is reused for every MAX and existence query. Each result is read right after its
        ' query, so no earlier result is needed later.
        Dim dtab As New DataTable
        Dim code As Integer = 1
        ' The next tax-table key is taken across the whole table, not only this scope, so keys
        ' stay distinct between scopes. A MAX without GROUP BY returns exactly one row. On an
        ' empty table that value is NULL, which Val turns into 0, so code becomes 1. With a
        ' current maximum of 41 the first new table gets 42.
        dtab = objDbfunctions.FunQry(" select max(code_makhfi) from   p_jadvale_maliati   ", DataType.DataTable)
        ' For this aggregate query the test always passes, so the starting value of 1 above is
        ' replaced by the MAX result in every case.
        If dtab.Rows.Count > 0 Then
            code = Val(dtab.Rows(0).Item(0).ToString) + 1
        End If
        ' Duplicate guard that looks only for the first table name under the same five codes. If a
        ' match exists, the whole seeding is skipped, including the blocks for other tables. The
        ' second tax table's name is never checked.
        dtab = objDbfunctions.FunQry(" select code_makhfi from   p_jadvale_maliati where name_jadval=N'جدول گروه50 درصدی98 ' and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", DataType.DataTable)
        ' Every insert below runs only when no match was found. They are separate calls with no
        ' transaction around them in this method, so a failure midway leaves the earlier rows in
        ' place. A rerun then finds the first tax table and adds nothing more.
        If dtab.Rows.Count < 1 Then
            ' Header row of the first tax table: group code 1, key code, sabt 1 and flag 0, with
            ' fixed literals for the issue and effective period.
            objDbfunctions.FunQry("insert into       p_jadvale_maliati(tarikh_ejra,name_jadval,code_gorohe_maliati,sabt,flag,code_makhfi,tarikh_sodor,code_a,code_sh,code_b,code_da,code_dy) select '1398/01/01' as tarikh_ejra,N'جدول گروه50 درصدی98 ' as  name_jadval,'1' as code_gorohe_maliati,'1' as sabt, '0' as flag,'" & code & "' as code_makhfi ,'1398/01/01' as tarikh_sodor ,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Bracket rows link to the header through code_makhfi = code and are numbered 1 to 3
            ' by code_peyvast. The ranges are contiguous: 1 to 27500000 at rate 0, then 27500000
            ' to 41250000, then 41250000 to 68750000. Each upper bound equals the next lower
            ' bound, so the bracket that receives a boundary amount is decided by whatever code
            ' reads these rows.
            objDbfunctions.FunQry("insert into   p_jadval_peyvastmaliat(code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,sabt,code_a,code_sh,code_b,code_da,code_dy) select '" & code & "' as code_makhfi ,'1' as code_peyvast,'1' as  mablag_az,'27500000' as mablag_ta,'0' as nerkh, '1' as sabt,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Second bracket of the first table, at rate 5.
            objDbfunctions.FunQry("insert into   p_jadval_peyvastmaliat(code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,sabt,code_a,code_sh,code_b,code_da,code_dy) select '" & code & "' as code_makhfi ,'2' as code_peyvast,'27500000' as  mablag_az,'41250000' as mablag_ta,'5' as nerkh, '1' as sabt,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Third bracket, at rate 7.5. No bracket above 68750000 is inserted for this table.
            objDbfunctions.FunQry("insert into   p_jadval_peyvastmaliat(code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,sabt,code_a,code_sh,code_b,code_da,code_dy) select '" & code & "' as code_makhfi ,'3' as code_peyvast,'41250000' as  mablag_az,'68750000' as mablag_ta,'7.5' as nerkh, '1' as sabt,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' The second table takes the very next key without reading the database again, so the
            ' two headers get consecutive keys, e.g. 42 and 43.
            code = code + 1

            ' Header of the second tax table, group code 2. It reuses the bracket amounts of the
            ' first table, and every nonzero rate is doubled.
            objDbfunctions.FunQry("insert into         p_jadvale_maliati(tarikh_ejra,name_jadval,code_gorohe_maliati,sabt,flag,code_makhfi,tarikh_sodor,code_a,code_sh,code_b,code_da,code_dy) select '1398/01/01' as tarikh_ejra,N'جدول مالیاتی سال 98 ' as  name_jadval,'2' as code_gorohe_maliati,'1' as sabt, '0' as flag,'" & code & "' as code_makhfi ,'1398/01/01' as tarikh_sodor ,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Same zero-rate first bracket, now linked to the second header by the incremented
            ' code.
            objDbfunctions.FunQry("insert into   p_jadval_peyvastmaliat(code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,sabt,code_a,code_sh,code_b,code_da,code_dy) select '" & code & "' as code_makhfi ,'1' as code_peyvast,'1' as  mablag_az,'27500000' as mablag_ta,'0' as nerkh, '1' as sabt,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            objDbfunctions.FunQry("insert into   p_jadval_peyvastmaliat(code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,sabt,code_a,code_sh,code_b,code_da,code_dy) select '" & code & "' as code_makhfi ,'2' as code_peyvast,'27500000' as  mablag_az,'41250000' as mablag_ta,'10' as nerkh, '1' as sabt,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Third bracket at 15, twice the 7.5 used in the first table. The second bracket above
            ' uses 10, twice the 5.
            objDbfunctions.FunQry("insert into   p_jadval_peyvastmaliat(code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,sabt,code_a,code_sh,code_b,code_da,code_dy) select '" & code & "' as code_makhfi ,'3' as code_peyvast,'41250000' as  mablag_az,'68750000' as mablag_ta,'15' as nerkh, '1' as sabt,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)


            ' Key counter for the deduction definitions. Unlike the tax key, it is scoped by the
            ' five codes, so each scope numbers its own rows.
            Dim code_av As Integer
            code_av = 1
            ' MAX over this scope only. It is NULL when the scope has no deduction yet, which
            ' gives code_av 1. With an existing maximum of 3, the two new rows get 4 and 5.
            dtab = objDbfunctions.FunQry(" select max( code_makhfi) from    p_av_kosorat_khososiat where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                code_av = Val(dtab.Rows(0).Item(0).ToString) + 1
            End If
            ' Deduction definition for employment type 1, keyed by code_av. The maliat,
            ' anbashtgar, entegal and estegrar flags are all 0, and the effective year and month
            ' are fixed literals.
            objDbfunctions.FunQry("insert into   p_av_kosorat_khososiat(name_kosorat,code_estekhdam,code_makhfi,sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,mabnaye_mohasebe,maliat,anbashtgar,entegal,estegrar,sabt,geyre_faal,sal_etabar,mah_etabar,moavage_sale_jari,moavage_na_pazir,code_a,code_sh,code_b,code_da,code_dy) select N'بیمه تامین اجتماعی سهم کارگر' as name_kosorat,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor,'1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'هیچکدام' as  mabnaye_mohasebe, '0' as maliat, '0' as  anbashtgar, '0' as  entegal,  '0' as estegrar, '1' as  sabt, '0' as  geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,   '0' as  moavage_sale_jari,'0' as  moavage_na_pazir,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Formula row linked by code_khososiat = code_av. The column list is omitted, so the
            ' selected values must match the table's column order exactly. The tilde-separated
            ' tokens join to kosorat1*7/100, and the second text holds the same formula in words.
            ' 505627 and 3539389 go into mab_hadagal_bime and mab_hadaksar_bime.
            objDbfunctions.FunQry("insert into    p_avkosorat_mohasebat select N'بیمه تامین اجتماعی سهم کارگر' as name_kosorat,'1' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~ kosorat1~*~7~/~1~0~0' as  ebarat_mohasabati, N'~مشمول بیمه~ضربدر~7~تقسیم بر~1~0~0' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '505627' as mab_hadagal_bime,'3539389' as  mab_hadaksar_bime,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' Second deduction row with the same name, for employment type 3. It takes the next
            ' key so it does not collide with the row above.
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_kosorat_khososiat(name_kosorat,code_estekhdam,code_makhfi,sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,mabnaye_mohasebe,maliat,anbashtgar,entegal,estegrar,sabt,geyre_faal,sal_etabar,mah_etabar,moavage_sale_jari,moavage_na_pazir,code_a,code_sh,code_b,code_da,code_dy) select N'بیمه تامین اجتماعی سهم کارگر' as name_kosorat,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor,'1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'هیچکدام' as  mabnaye_mohasebe, '0' as maliat, '0' as  anbashtgar, '0' as  entegal,  '0' as estegrar, '1' as  sabt, '0' as  geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,   '0' as  moavage_sale_jari,'0' as  moavage_na_pazir,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Same formula and bounds as for type 1, linked to the new key.
            objDbfunctions.FunQry("insert into    p_avkosorat_mohasebat select N'بیمه تامین اجتماعی سهم کارگر' as name_kosorat,'3' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~ kosorat1~*~7~/~1~0~0' as  ebarat_mohasabati, N'~مشمول بیمه~ضربدر~7~تقسیم بر~1~0~0' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '505627' as mab_hadagal_bime,'3539389' as  mab_hadaksar_bime,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)


            ' Code_Karkard becomes the work-time item written first, Code_Karkard0 the second, and
            ' code_Karkardkhosos numbers their detail rows.
            Dim Code_Karkard As Integer = 1
            Dim Code_Karkard0 As Integer = 1
            Dim code_Karkardkhosos As Integer = 1

            ' The item number is an olaviat value taken per scope. It also names the parameter
            ' that the allowance formulas use later.
            dtab = objDbfunctions.FunQry(" select max( olaviat) from     p_av_karkard where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Code_Karkard = Val(dtab.Rows(0).Item(0).ToString) + 1
            End If

            ' A second increment puts the first item two above the current maximum. With a maximum
            ' of 4, the read gives 5 and this line gives 6, so 5 is not written. The formulas
            ' below read the final value.
            Code_Karkard = Code_Karkard + 1
            ' Detail keys come from a separate table with its own per-scope maximum, independent
            ' of olaviat.
            dtab = objDbfunctions.FunQry(" select max( code_makhfi) from     p_av_karkard_khososiat where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                code_Karkardkhosos = Val(dtab.Rows(0).Item(0).ToString) + 1
            End If

            ' The SQL '+' joins two literals, so the stored parameter is karkard followed by the
            ' number, e.g. karkard6. The allowance formulas below build the same text in VB from
            ' Code_Karkard, so both must come from the same variable.
            objDbfunctions.FunQry("insert into    p_av_karkard(name_karkard,olaviat,sabt,flag,parameter,SysFensaro,code_a,code_sh,code_b,code_da,code_dy) select N'کارکرد مآموریت با بیتوته' as name_karkard, '" & Code_Karkard & "' as  olaviat,'1' as  sabt, '0' as  flag, 'karkard'+'" & Code_Karkard & "'   as parameter, '1' as SysFensaro,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Detail row for employment type 1, with the noe_karkard text and the fixed year and
            ' month literals. There is no column list, so the values must follow the table's
            ' column order.
            objDbfunctions.FunQry("insert into     p_av_karkard_khososiat select N'کارکرد مآموریت با بیتوته' as name_karkard, '" & code_Karkardkhosos & "' as  code_makhfi,'1' as  code_estekhdam, '1398' as   sale_sodor, '1'   as  mahe_sodor,  '1398' as    sale_ejra, '1'   as   mahe_ejra, N'روز' as  noe_karkard, '0' as estegrar, '0' as entegal, '0' as anbashtgar, '0' as moavage, '1' as sabt, '0' as geyre_faal,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' The second item is always one above the first, 7 in the example, whatever the
            ' table's maximum.
            Code_Karkard0 = Code_Karkard + 1

            ' Its parameter is karkard plus Code_Karkard0, which the second allowance formula
            ' references.
            objDbfunctions.FunQry("insert into    p_av_karkard(name_karkard,olaviat,sabt,flag,parameter,SysFensaro,code_a,code_sh,code_b,code_da,code_dy) select N'کارکرد مآموریت بدون بیتوته' as name_karkard, '" & Code_Karkard0 & "' as  olaviat,'1' as  sabt, '0' as  flag, 'karkard'+'" & Code_Karkard0 & "'   as parameter, '1' as SysFensaro,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' Detail keys advance by one per row, four rows in all. With a start of 10 the rows
            ' get 10, 11, 12 and 13.
            code_Karkardkhosos = code_Karkardkhosos + 1
            objDbfunctions.FunQry("insert into     p_av_karkard_khososiat select N'کارکرد مآموریت بدون بیتوته' as name_karkard, '" & code_Karkardkhosos & "' as  code_makhfi,'1' as  code_estekhdam, '1398' as   sale_sodor, '1'   as  mahe_sodor,  '1398' as    sale_ejra, '1'   as   mahe_ejra , N'روز' as  noe_karkard, '0' as estegrar, '0' as entegal, '0' as anbashtgar, '0' as moavage, '1' as sabt, '0' as geyre_faal,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            code_Karkardkhosos = code_Karkardkhosos + 1
            ' Type-3 details repeat the two items. These rows carry only the item name and no
            ' olaviat, so the name is the only value they share with p_av_karkard.
            objDbfunctions.FunQry("insert into     p_av_karkard_khososiat select N'کارکرد مآموریت با بیتوته' as name_karkard, '" & code_Karkardkhosos & "' as  code_makhfi,'3' as  code_estekhdam, '1398' as   sale_sodor, '1'   as  mahe_sodor,  '1398' as    sale_ejra, '1'   as   mahe_ejra ,N'روز' as  noe_karkard, '0' as estegrar, '0' as entegal, '0' as anbashtgar, '0' as moavage, '1' as sabt, '0' as geyre_faal,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            code_Karkardkhosos = code_Karkardkhosos + 1
            ' Last work-time detail row: type 3, second item.
            objDbfunctions.FunQry("insert into     p_av_karkard_khososiat select N'کارکرد مآموریت بدون بیتوته' as name_karkard, '" & code_Karkardkhosos & "' as  code_makhfi,'3' as  code_estekhdam, '1398' as   sale_sodor, '1'   as  mahe_sodor,  '1398' as    sale_ejra, '1'   as   mahe_ejra ,N'روز' as  noe_karkard, '0' as estegrar, '0' as entegal, '0' as anbashtgar, '0' as moavage, '1' as sabt, '0' as geyre_faal,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)


            ' code is reused as the allowance priority counter. The tax key is no longer needed
            ' from here on.
            code = 1

            ' Per-scope maximum of olaviat among allowances. With a maximum of 24, the first
            ' allowance gets 25 and the parameter Mazaya25.
            dtab = objDbfunctions.FunQry(" select max( olaviat) from                 p_av_moarefi_mazaya where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                code = Val(dtab.Rows(0).Item(0).ToString) + 1
            End If
            ' Allowance definition with the fixed sort value, the four account codes and code_t2
            ' as literals shared by both allowances in this block.
            objDbfunctions.FunQry("insert into    p_av_moarefi_mazaya(name_mazaya,noe_mazaya,code_t,code_m,code_k,code_g,sabt,flag,olaviat,parameter,SysFensaro,sort,noe_pay,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'حق ماموریت با بیتوته' as name_mazaya,N'محاسباتی'  as  noe_mazaya,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as sabt, '0' as flag,'" & code & "' as  olaviat, 'Mazaya'+'" & code & "'   as parameter, '1' as SysFensaro, '25' as sort,'0' as  noe_pay, '1' as code_t2,'0' as  code_v1,'0' as  code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Each allowance gets one account row per employment type, 1 here and 3 next, with the
            ' same account codes as its definition.
            objDbfunctions.FunQry("insert into          p_mazaya_estekhdam_hesab(name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'حق ماموریت با بیتوته' as name_mazaya,'1' as   code_estekhdam,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as code_t2,'0' as  code_v1, '0' as code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            objDbfunctions.FunQry("insert into          p_mazaya_estekhdam_hesab(name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'حق ماموریت با بیتوته' as name_mazaya,'3' as   code_estekhdam,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as code_t2,'0' as  code_v1, '0' as code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' The second allowance takes the next priority and parameter, e.g. 26 and Mazaya26.
            code = code + 1
            objDbfunctions.FunQry("insert into    p_av_moarefi_mazaya(name_mazaya,noe_mazaya,code_t,code_m,code_k,code_g,sabt,flag,olaviat,parameter,SysFensaro,sort,noe_pay,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'حق ماموریت بدون بیتوته' as name_mazaya,N'محاسباتی'  as  noe_mazaya,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as sabt, '0' as flag,'" & code & "' as  olaviat, 'Mazaya'+'" & code & "'   as parameter, '1' as SysFensaro, '25' as sort,'0' as  noe_pay, '1' as code_t2,'0' as  code_v1,'0' as  code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Account rows for types 1 and 3, matching the pair written for the first allowance.
            objDbfunctions.FunQry("insert into          p_mazaya_estekhdam_hesab(name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'حق ماموریت بدون بیتوته' as name_mazaya,'1' as   code_estekhdam,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as code_t2,'0' as  code_v1, '0' as code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            objDbfunctions.FunQry("insert into          p_mazaya_estekhdam_hesab(name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2,code_v1,code_v2,code_a,code_sh,code_b,code_da,code_dy) select N'حق ماموریت بدون بیتوته' as name_mazaya,'3' as   code_estekhdam,'1' as code_t,'2' as code_m, '1' as code_k, '7' as code_g, '1' as code_t2,'0' as  code_v1, '0' as code_v2,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' Allowance detail keys come from p_av_mazaya_khososiat per scope, so the deduction
            ' value still held in code_av is discarded.
            code_av = 1
            ' With a maximum of 20, the twelve detail rows below get keys 21 to 32 in insertion
            ' order. The first four follow item then type, and the rest pair type 1 with type 3
            ' for each item.
            dtab = objDbfunctions.FunQry(" select max( code_makhfi) from    p_av_mazaya_khososiat where  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                code_av = Val(dtab.Rows(0).Item(0).ToString) + 1
            End If
            ' Detail row for the first allowance, type 1, with bime 0 and maliat 1. Its key is
            ' reused as code_khososiat in the formula row that follows.
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'حق ماموریت با بیتوته' as name_mazaya,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'برمبنای روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Formula linked by code_khososiat = code_av. The tokens join to
            ' (505627*karkardMah)*karkardN*2*3/100, where N is Code_Karkard, so the formula reads
            ' the first work-time parameter created above, e.g. karkard6. The leading space inside
            ' that token is kept as written.
            objDbfunctions.FunQry("insert into    p_avmazaya_mohasebat select N'حق ماموریت با بیتوته' as name_mazaya,'1' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~(~5~0~5~6~2~7~*~karkardMah~)~*~ karkard" & Code_Karkard & "~*~2~*~3~/~1~0~0' as  ebarat_mohasabati, N'~(~5~0~5~6~2~7~ضربدر~کارکرد ماه~)~ضربدر~کارکرد مآموریت با بیتوته~ضربدر~2~ضربدر~3~تقسیم بر~1~0~0' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' Next key for the second allowance's type-1 row.
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'حق ماموریت بدون بیتوته' as name_mazaya,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'برمبنای روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Same base without the factor 2: (505627*karkardMah)*karkardN*3/100, with N =
            ' Code_Karkard0, the second work-time parameter.
            objDbfunctions.FunQry("insert into    p_avmazaya_mohasebat select N'حق ماموریت بدون بیتوته' as name_mazaya,'1' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~(~5~0~5~6~2~7~*~karkardMah~)~*~ karkard" & Code_Karkard0 & "~*~3~/~1~0~0' as  ebarat_mohasabati, N'~(~5~0~5~6~2~7~ضربدر~کارکرد ماه~)~ضربدر~کارکرد مآموریت بدون بیتوته~ضربدر~3~تقسیم بر~1~0~0' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            code_av = code_av + 1
            ' Type-3 rows repeat the type-1 pair with the next keys. The formulas are identical;
            ' only code_estekhdam and the key change.
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'حق ماموریت با بیتوته' as name_mazaya,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'برمبنای روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            objDbfunctions.FunQry("insert into    p_avmazaya_mohasebat select N'حق ماموریت با بیتوته' as name_mazaya,'3' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~(~5~0~5~6~2~7~*~karkardMah~)~*~ karkard" & Code_Karkard & "~*~2~*~3~/~1~0~0' as  ebarat_mohasabati, N'~(~5~0~5~6~2~7~ضربدر~کارکرد ماه~)~ضربدر~کارکرد مآموریت با بیتوته~ضربدر~2~ضربدر~3~تقسیم بر~1~0~0' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' Fourth detail key, the type-3 row of the second allowance.
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'حق ماموریت بدون بیتوته' as name_mazaya,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'برمبنای روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Again references Code_Karkard0, so both employment types read the same work-time
            ' parameter.
            objDbfunctions.FunQry("insert into    p_avmazaya_mohasebat select N'حق ماموریت بدون بیتوته' as name_mazaya,'3' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~(~5~0~5~6~2~7~*~karkardMah~)~*~ karkard" & Code_Karkard0 & "~*~3~/~1~0~0' as  ebarat_mohasabati, N'~(~5~0~5~6~2~7~ضربدر~کارکرد ماه~)~ضربدر~کارکرد مآموریت بدون بیتوته~ضربدر~3~تقسیم بر~1~0~0' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)


            ' Overtime detail rows, with both bime and maliat set to 1.
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'اضافه کاری' as name_mazaya,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر مبنای ساعت' as  mabnaye_mohasebe,'1' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' The tokens join to ((Mazaya1/30)/7.33)*1.4*karkard3. Mazaya1 and karkard3 are fixed
            ' names, not the keys computed here, so this formula reads whichever items in the
            ' scope carry those parameters. Example: Mazaya1 = 30000000 gives 1000000 after /30,
            ' about 136426 after /7.33, and about 190996 after *1.4, per unit of karkard3.
            objDbfunctions.FunQry("insert into    p_avmazaya_mohasebat select N'اضافه کاری' as name_mazaya,'1' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~(~(~ Mazaya1~/~3~0~)~/~7~.~3~3~)~*~1~.~4~*~ karkard3' as  ebarat_mohasabati, N'~(~(~حقوق مبنا~تقسیم بر~3~0~)~تقسیم بر~7~.~3~3~)~ضربدر~1~.~4~ضربدر~کارکرد اضافه کاری' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'اضافه کاری' as name_mazaya,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر مبنای ساعت' as  mabnaye_mohasebe,'1' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'0' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            ' Same formula for type 3, linked to its own detail key.
            objDbfunctions.FunQry("insert into    p_avmazaya_mohasebat select N'اضافه کاری' as name_mazaya,'3' as   code_estekhdam, '" & code_av & "' as  code_khososiat,N'~(~(~ Mazaya1~/~3~0~)~/~7~.~3~3~)~*~1~.~4~*~ karkard3' as  ebarat_mohasabati, N'~(~(~حقوق مبنا~تقسیم بر~3~0~)~تقسیم بر~7~.~3~3~)~ضربدر~1~.~4~ضربدر~کارکرد اضافه کاری' as tarjome_ebarat_mohasabati, '' as ebarat_sharti, '' as tarjome_ebarat_sharti,'1' as  sabt, '" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)


            ' The remaining three items get detail rows only; no formula row is written for them
            ' here. All use the 30-day basis text with moavage_sale_jari 1.
            code_av = code_av + 1
            ' This item has maliat 1 and bime 0.
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'کمک هزینه خوار وبار' as name_mazaya,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر اساس 30 روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'1' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'کمک هزینه خوار وبار' as name_mazaya,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر اساس 30 روز' as  mabnaye_mohasebe,'0' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'1' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)


            ' The family item reverses the flags of the item above: bime 1 and maliat 0.
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'کمک هزینه عائله مندی' as name_mazaya,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر اساس 30 روز' as  mabnaye_mohasebe,'1' as  bime,'0' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'1' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'کمک هزینه عائله مندی' as name_mazaya,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر اساس 30 روز' as  mabnaye_mohasebe,'1' as  bime,'0' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'1' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            ' The last item sets both bime and maliat to 1.
            code_av = code_av + 1
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'کمک هزینه مسکن' as name_mazaya,'1' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر اساس 30 روز' as  mabnaye_mohasebe,'1' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'1' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

            code_av = code_av + 1
            ' Final insert. code_av ends at its starting value plus 11, e.g. 32 when it started at
            ' 21.
            objDbfunctions.FunQry("insert into   p_av_mazaya_khososiat select N'کمک هزینه مسکن' as name_mazaya,'3' as  code_estekhdam, '" & code_av & "' as code_makhfi,'1398' as  sale_sodor, '1' as  mahe_sodor,'1398' as  sale_ejra,'1' as  mahe_ejra,N'بر اساس 30 روز' as  mabnaye_mohasebe,'1' as  bime,'1' as  maliat,'0' as  bazneshastegi,'0' as  anbashtgar,'1' as  moavage_sale_jari,'0' as   moavage_na_pazir, '0' as entegal, '0' as estegrar,'1' as  sabt, '0' as geyre_faal,'0' as  sal_etabar,'0' as  mah_etabar,'" & code_a & "' as code_a,'" & code_sh & "' as code_sh,'" & code_b & "' as  code_b,'" & code_da & "' as code_da,'" & code_dy & "' as code_dy  ", DataType.DataTable)

        End If
    End Sub


End Class
