' Brings a SQL Server database in place up to the schema and data this program expects, keyed on
' the single version value kept in Soft_Version. SetDatabase reads that value and runs a few data
' corrections, plus SetDatabaseA, only for older stored values. It returns at once when the stored
' value already equals the target. Otherwise it calls SetDatabaseB and then sends a long fixed run
' of ADD COLUMN, CREATE TABLE, CREATE or ALTER VIEW and seed INSERT statements through
' objDbfunctions.FunQry, or through FunQry_Sys for shercat and the user tables. Columns are added
' before the views that select them, and the target version is written only as the very last step.
Option Compare Text
Option Explicit On
Option Strict On
Imports System.Data.OleDb
Imports System.Data
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Math
Imports Janus.Windows.GridEX
Imports System.Linq
Partial Public Class Frm_vorod
    Inherits Form

    ''' <summary>
    ''' Takes no input and returns nothing; all of its work is side effects on the database reached
    ''' through objDbfunctions and set_data.con. It can be called on every start. A database whose
    ''' stored version reads exactly 1403008 costs two SELECTs and nothing more, while any other
    ''' value, including a missing row, drives the whole script below. Because the version is
    ''' written last, a run that stops part way leaves the old value behind, and the next call
    ''' repeats every step from the top.
    ''' </summary>
    Public Sub SetDatabase()

        Dim tb_version As New DataTable
        Dim tb8 As New DataTable
        ' Only row 0 of this result is ever read. If Soft_Version held several rows, the later
        ' ones would not affect any decision here, while the closing UPDATE, having no WHERE,
        ' writes the target into all of them.
        tb_version = CType(objDbfunctions.FunQry(" select version from Soft_Version   ", ClsFunction.DataType.DataTable), DataTable)
        ' An empty Soft_Version gets the target version inserted. The steps gated by the stored
        ' version run only in the Else branch; the ungated steps below still run.
        If tb_version.Rows.Count < 1 Then


            ' The seed row goes through a raw SqlCommand on set_data.con rather than through
            ' objDbfunctions, so that connection must already be open. ExecuteNonQuery throws
            ' InvalidOperationException on a closed connection, and the empty Catch below hides
            ' that exactly as it hides any SQL error.
            Dim cmdInsert As New System.Data.SqlClient.SqlCommand
            cmdInsert.Connection = set_data.con
            cmdInsert.CommandText = " insert into Soft_Version  (version) values(@version)  "
            ' The target is bound as a string parameter. It is the same text that the early-exit
            ' check compares against and that the closing UPDATE writes, so all three must change
            ' together when the target moves.
            cmdInsert.Parameters.AddWithValue("@version", "1403008")

            ' A failed insert is silently ignored, so execution always falls through to the schema
            ' steps. The closing UPDATE only changes rows that exist, so an empty table stays
            ' empty if this insert fails, and the next call takes this branch again.
            Try
                cmdInsert.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            ' Second read of the same value. Every threshold test below and the early-exit check
            ' use this result, not the first one.
            tb_version = CType(objDbfunctions.FunQry(" select version from Soft_Version    ", ClsFunction.DataType.DataTable), DataTable)

            ' Guards the Rows(0) reads that follow against an empty second result. The outer
            ' branch only knows that the first read had a row.
            If tb_version.Rows.Count > 0 Then
                ' Val parses the leading digits of the text and gives 0 for an empty or
                ' non-numeric value, so such a value passes every threshold test below. Worked
                ' case: a stored '139812' gives 139812 < 139813, so SetDatabaseA runs. The three
                ' later tests pass too, because 139812 is also below 1402009, 1402004 and 139853.
                If Val(tb_version.Rows(0).Item(0).ToString) < 139813 Then
                    SetDatabaseA()
                End If
                ' The tests are numeric, not textual. A stored '1402003' skips SetDatabaseA,
                ' because 1402003 is not below 139813. It runs this delete and the samat reset
                ' below, being under 1402009 and 1402004. It skips the NoeChepSanad update, since
                ' it is not below 139853. The four tests are independent, so each stored value
                ' picks its own subset.
                If Val(tb_version.Rows(0).Item(0).ToString) < 1402009 Then
                    ' Deletes every sanad2markazhazine row whose mab is 0. This happens once per
                    ' upgrade from a stored value under 1402009; once the target has been written,
                    ' the early exit keeps it from running again.
                    objDbfunctions.FunQry("  delete from sanad2markazhazine   WHERE        mab = 0 ", ClsFunction.DataType.DataTable)

                End If
                If Val(tb_version.Rows(0).Item(0).ToString) < 1402004 Then
                    ' Clears tayid_karbar on every samat row, since there is no WHERE. A stored
                    ' value of exactly 1402004 or higher leaves the column untouched.
                    objDbfunctions.FunQry(" update samat set tayid_karbar=0  ", ClsFunction.DataType.DataTable)
                End If
                If Val(tb_version.Rows(0).Item(0).ToString) < 139853 Then
                    ' Sets NoeChepSanad to 11 only on samat rows whose code_dy is the text '0';
                    ' all other samat rows keep their current value.
                    objDbfunctions.FunQry(" update samat set NoeChepSanad=11 where code_dy='0' ", ClsFunction.DataType.DataTable)
                End If


            End If

            ' Exact text match after trimming surrounding spaces, unlike the Val tests above.
            ' '1403008' returns here. A stored '01403008' or '1403008.0' has the same Val but does
            ' not match, so it runs every step below again. Option Compare Text only changes how
            ' letter case compares, and digits have none.
            If Trim(tb_version.Rows(0).Item(0).ToString) = "1403008" Then
                ' Returning here skips SetDatabaseB, every DDL statement and the closing UPDATE.
                ' This is what keeps repeated calls cheap once the target has been written.
                Exit Sub
            End If
        End If


        ' This resets ErsalFensaro and EditeSanad on every sanad1 row for databases below 139939.
        If tb_version.Rows.Count > 0 AndAlso Val(tb_version.Rows(0).Item(0).ToString) < 139939 Then
            ' When Soft_Version started empty, tb_version is still that empty first result, so
            ' this reset is skipped for a newly seeded database. On the other path the value is
            ' the second read. A stored '139938' passes the test; a stored '1402003' does not,
            ' since 1402003 is not below 139939.
            objDbfunctions.FunQry(" update sanad1 set ErsalFensaro='0',EditeSanad='0'  ", ClsFunction.DataType.DataTable)
        End If

        ' Runs for every stored value other than the target, and also after seeding an empty
        ' table. It comes after the gated steps and before any statement below.
        SetDatabaseB()


        ' An ADD with NOT NULL and a DEFAULT makes SQL Server write that default into every
        ' existing row, so old rows read 0 here instead of NULL. No statement in this sequence
        ' tests for its column first. SQL Server rejects ADD of a name the table already has, so
        ' on a database that already has the column the statement leaves the table as it is.
        objDbfunctions.FunQry(" ALTER TABLE p_estekhdam  ADD NoeEstekhdamPakna  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_Ev_Ahkam_Sayer  ADD   mafiatBaz   int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' shercat is reached through FunQry_Sys rather than FunQry, like the other shercat and
        ' user-table statements below. The int default 0 is converted implicitly to binary(50) for
        ' the rows that already exist.
        objDbfunctions.FunQry_Sys(" ALTER TABLE shercat  ADD SMM  binary(50)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' samat gains sabtdaramadriz here as an int. SabtDaramadRizIransystem is added further
        ' down as a bit. Both read 0 in every row that predates them.
        objDbfunctions.FunQry(" ALTER TABLE samat  ADD   sabtdaramadriz  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' dehyari gets four nvarchar(max) text columns and sh_egtasadi, which is capped at 20
        ' characters, all defaulting to the empty string. The show_dehyari view redefined below
        ' selects all five, so these ADDs must come before it.
        objDbfunctions.FunQry(" ALTER TABLE dehyari  ADD   NameLatin  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE dehyari  ADD   ShenaseMaliyati  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE dehyari  ADD   KilidKhososi  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE dehyari  ADD   KilidOmomi  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE dehyari  ADD   sh_egtasadi  [nvarchar](20)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        ' The shercat additions mirror the four nvarchar(max) dehyari columns name for name, but
        ' go through FunQry_Sys. shercat does not receive sh_egtasadi.
        objDbfunctions.FunQry_Sys(" ALTER TABLE shercat  ADD   NameLatin  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE shercat  ADD   ShenaseMaliyati  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE shercat  ADD   KilidKhososi  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE shercat  ADD   KilidOmomi  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        ' SQL Server rejects ALTER VIEW if any selected column is absent, which is why this
        ' follows the dehyari ADDs. The joins are all INNER and cascade down the region codes:
        ' shahrastan on code_a and code_sh, bakhsh adding code_b, dahastan adding code_da. A
        ' dehyari row lacking a match at any level is absent from the view.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[show_dehyari]  AS  SELECT   dehyari.code_a, astan.name_a, dehyari.code_sh, shahrastan.name_sh, dehyari.code_b, bakhsh.name_b,  dehyari.code_da, dahastan.name_da, dehyari.code_dy, dehyari.name_dy, dehyari.code_posty, dehyari.tel, dehyari.fax,   dehyari.adress, dehyari.arm, dehyari.codeing_p, dehyari.sabt,dehyari.Daraje,dehyari.Groh,Jamiyat,Kanevar        , dehyari.Bostan, dehyari.AtashNeshani, dehyari.GameZobale, dehyari.HamleZpbale, dehyari.GolzarShohada, dehyari.Aramestan, dehyari.Gasalkhane, dehyari.Email,NameLatin,ShenaseMaliyati,KilidKhososi,sh_egtasadi,KilidOmomi  FROM       dehyari INNER JOIN  astan ON dehyari.code_a = astan.code_a INNER JOIN  shahrastan ON dehyari.code_a = shahrastan.code_a AND dehyari.code_sh = shahrastan.code_sh INNER JOIN   bakhsh ON dehyari.code_a = bakhsh.code_a AND dehyari.code_sh = bakhsh.code_sh AND     dehyari.code_b = bakhsh.code_b INNER JOIN   dahastan ON dehyari.code_a = dahastan.code_a AND dehyari.code_sh = dahastan.code_sh AND    dehyari.code_b = dahastan.code_b AND dehyari.code_da = dahastan.code_da ", ClsFunction.DataType.DataTable)



        ' str_qry is reused for every multi-line statement below. In this one each piece begins
        ' with a space, so the concatenated SQL keeps its tokens apart.
        Dim str_qry As String = ""
        str_qry = " CREATE TABLE [dbo].[tafsili_hasabKala]"
        str_qry += " ("
        str_qry += " [salmali] [int] NOT NULL CONSTRAINT [DF_tafsili_hasabKala_salmali] DEFAULT ((0)),"
        str_qry += " [code_g] [int] NOT NULL,"
        str_qry += " [code_k] [int] NOT NULL,"
        str_qry += " [code_m] [int] NOT NULL,"
        str_qry += " [code_t] [int] NOT NULL,"
        str_qry += " [code_t2] [int] NOT NULL,"
        ' The region columns are char(10) with an int default of 0. The default is stored as the
        ' text '0' padded with spaces to ten characters, and the same pattern recurs in most
        ' tables created below.
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_a] DEFAULT ((0)),"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_sh] DEFAULT ((0)),"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_b] DEFAULT ((0)),"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_da] DEFAULT ((0)),"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_code_dy] DEFAULT ((0)),"
        str_qry += " [NameKala] [nvarchar] (max) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_NameKala] DEFAULT (''),"
        str_qry += " [ShE] [nvarchar] (50) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_ShE] DEFAULT (''),"
        str_qry += " [ShO] [nvarchar] (50) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_ShO] DEFAULT (''),"
        str_qry += " [UnitCode] [nvarchar] (6) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_UnitCode] DEFAULT (''),"
        str_qry += " [UnitName] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_tafsili_hasabKala_UnitName] DEFAULT (''),"
        ' ArzeshAfzode is smallint with a default of ''. SQL Server converts the empty string to 0
        ' whenever the default applies.
        str_qry += " [ArzeshAfzode] [smallint] NOT NULL CONSTRAINT [DF_tafsili_hasabKala_ArzeshAfzode] DEFAULT ('')"
        str_qry += " )"
        ' The clustered key spans salmali, the five account codes and the five region codes, so
        ' each account holds at most one goods row per year and region. The CREATE and this ALTER
        ' go to the server as one batch. MoamelatTax later joins to this table on eight of these
        ' eleven columns, leaving out code_a, code_sh and code_b.
        str_qry += " ALTER TABLE [dbo].[tafsili_hasabKala] ADD CONSTRAINT [PK_tafsili_hasabKala] PRIMARY KEY CLUSTERED  ([salmali], [code_g], [code_k], [code_m], [code_t], [code_t2], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' DaramadTax1 holds one header row per code_s within a year and region, as its primary key
        ' at the end states. DaramadTax2, created next, repeats that key and adds r, so a line can
        ' match at most one header.
        str_qry = " CREATE TABLE [dbo].[DaramadTax1]"
        str_qry += " ("
        str_qry += " [salmali] [int] NOT NULL,"
        str_qry += " [code_s] [int] NOT NULL,"
        str_qry += " [date_s] [char] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [sharh] [nvarchar] (300) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_h] [char] (20) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_g] [int] NULL,"
        str_qry += " [code_k] [int] NULL,"
        str_qry += " [code_m] [int] NULL,"
        str_qry += " [code_t] [int] NULL,"
        str_qry += " [shomare] [numeric] (18, 0) NULL,"
        str_qry += " [dae_ch] [char] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_hd] [char] (20) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_gd] [int] NULL,"
        str_qry += " [code_kd] [int] NULL,"
        str_qry += " [code_md] [int] NULL,"
        str_qry += " [code_td] [int] NULL,"
        str_qry += " [code_t2d] [int] NULL CONSTRAINT [DF_DaramadTax1_code_t2d] DEFAULT ((0)),"
        str_qry += " [code_t2] [int] NULL CONSTRAINT [DF_DaramadTax1_code_t2] DEFAULT ((0)),"
        str_qry += " [code_goroh_d] [int] NULL CONSTRAINT [DF_DaramadTax1_code_goroh_d] DEFAULT ((0)),"
        str_qry += " [code_zirgoroh_d] [int] NULL CONSTRAINT [DF_DaramadTax1_code_zirgoroh_d] DEFAULT ((0)),"
        str_qry += " [id] [char] (1) COLLATE Arabic_CI_AS NULL,"
        ' Every NOT NULL column outside the primary key carries a default here. An INSERT that
        ' names only the seven key columns is therefore accepted, with 0, '' or false filled in
        ' elsewhere.
        str_qry += " [IdSanad] [int] NOT NULL CONSTRAINT [DF_DaramadTax1_IdSanad] DEFAULT ((0)),"
        str_qry += " [SumMAb] [numeric] (18, 0) NOT NULL CONSTRAINT [DF_DaramadTax1_SumMAb] DEFAULT ((0)),"
        str_qry += " [chek] [bit] NOT NULL CONSTRAINT [DF_DaramadTax1_chek] DEFAULT ((0)),"
        str_qry += " [RSanad] [int] NULL,"
        str_qry += " [id_moshtari] [numeric] (18, 0) NULL,"
        str_qry += " [noe_kala] [nvarchar] (255) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTaxA__noe_k__66DC5CC0] DEFAULT (''),"
        str_qry += " [noe_moamele] [nvarchar] (255) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTaxA__noe_m__67D080F9] DEFAULT (''),"
        str_qry += " [nam_moshtari] [nvarchar] (255) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTaxA__nam_m__68C4A532] DEFAULT (''),"
        str_qry += " [arzieshafodeh] [bit] NOT NULL CONSTRAINT [DF__DaramadTaxA__arzie__7159EB33] DEFAULT ((0)),"
        ' gv, zv and mv1 to mv3 default to 0. The same five names appear with the same defaults on
        ' DaramadTax2, so a header and its lines can carry matching values.
        str_qry += " [gv] [int] NOT NULL CONSTRAINT [DF__DaramadTax1__gv__57850A97] DEFAULT ((0)),"
        str_qry += " [zv] [int] NOT NULL CONSTRAINT [DF__DaramadTax1__zv__58792ED0] DEFAULT ((0)),"
        str_qry += " [mv1] [int] NOT NULL CONSTRAINT [DF__DaramadTax1__mv1__596D5309] DEFAULT ((0)),"
        str_qry += " [mv2] [int] NOT NULL CONSTRAINT [DF__DaramadTax1__mv2__5A617742] DEFAULT ((0)),"
        str_qry += " [mv3] [int] NOT NULL CONSTRAINT [DF__DaramadTax1__mv3__5B559B7B] DEFAULT ((0))"
        str_qry += " )"
        str_qry += " ALTER TABLE [dbo].[DaramadTax1] ADD CONSTRAINT [PK_DaramadTax1] PRIMARY KEY CLUSTERED  ([salmali], [code_s], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' RavwshTasviya and ShGarardad are not part of the CREATE above, so a new DaramadTax1 and
        ' an older one both get them from these ADDs. The reworked MoamelatTax view selects both
        ' columns.
        objDbfunctions.FunQry(" ALTER  TABLE  DaramadTax1  ADD   RavwshTasviya     int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  DaramadTax1  ADD   ShGarardad   [nvarchar](100)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)

        str_qry = " CREATE TABLE [dbo].[DaramadTax2]"
        str_qry += " ("
        str_qry += " [salmali] [int] NOT NULL,"
        str_qry += " [code_s] [int] NOT NULL,"
        str_qry += " [r] [int] NOT NULL,"
        str_qry += " [code_h] [char] (20) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_g] [int] NULL,"
        str_qry += " [code_k] [int] NULL,"
        str_qry += " [code_m] [int] NULL,"
        str_qry += " [code_t] [int] NULL,"
        ' code_mh is text with an empty-string default on DaramadTax2, whereas the account codes
        ' beside it are int.
        str_qry += " [code_mh] [nvarchar] (50) COLLATE Arabic_CI_AS NULL CONSTRAINT [DF_DaramadTax2_code_mh] DEFAULT (''),"
        str_qry += " [sharh_articl] [nvarchar] (500) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [mab_bad] [numeric] (15, 2) NULL,"
        str_qry += " [code_h_m] [char] (20) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [name_h_m] [char] (100) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_t2] [int] NULL CONSTRAINT [DF_DaramadTax2_code_t2d] DEFAULT ((0)),"
        str_qry += " [code_goroh] [int] NULL CONSTRAINT [DF_DaramadTax2_code_goroh] DEFAULT ((0)),"
        str_qry += " [code_zirgoroh] [int] NULL CONSTRAINT [DF_DaramadTax2_code_zirgoroh] DEFAULT ((0)),"
        ' tadad is numeric(9,2), so it holds at most seven digits before the point, as in
        ' 1234567.89. The amount columns further down use numeric(15,2), up to thirteen digits
        ' before the point.
        str_qry += " [tadad] [numeric] (9, 2) NOT NULL CONSTRAINT [DF_DaramadTax2_tadad] DEFAULT ((0)),"
        str_qry += " [NameKala] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__NameK__124FFF53] DEFAULT (''),"
        str_qry += " [VahedKala] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__Vahed__1344238C] DEFAULT (''),"
        ' The P-suffixed account columns repeat the code_g to code_t2 layout with NOT NULL
        ' defaults of 0, so a line always carries a second, possibly all-zero, account.
        str_qry += " [code_hp] [nvarchar] (50) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__code___2A52716D] DEFAULT (''),"
        str_qry += " [code_gP] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___2B4695A6] DEFAULT ((0)),"
        str_qry += " [code_kP] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___2C3AB9DF] DEFAULT ((0)),"
        str_qry += " [code_mP] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___2D2EDE18] DEFAULT ((0)),"
        str_qry += " [code_tP] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___2E230251] DEFAULT ((0)),"
        str_qry += " [code_t2P] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___2F17268A] DEFAULT ((0)),"
        str_qry += " [date_s] [nvarchar] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__date___300B4AC3] DEFAULT (''),"
        str_qry += " [code_ssanad] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___30FF6EFC] DEFAULT ((0)),"
        ' Entekhab is bit with the text default '0', which SQL Server converts to false.
        str_qry += " [Entekhab] [bit] NOT NULL CONSTRAINT [DF__DaramadTax2__Entek__31F39335] DEFAULT ('0'),"
        str_qry += " [RSanad] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__RSana__32E7B76E] DEFAULT ((0)),"
        str_qry += " [takhfif] [numeric] (15, 2) NOT NULL CONSTRAINT [DF__DaramadTax2__takhf__69B8C96B] DEFAULT ((0)),"
        str_qry += " [mab_khales] [numeric] (15, 2) NOT NULL CONSTRAINT [DF__DaramadTax2__mab_k__6AACEDA4] DEFAULT ((0)),"
        str_qry += " [mab_arzesh] [numeric] (15, 2) NOT NULL CONSTRAINT [DF__DaramadTax2__mab_a__6BA111DD] DEFAULT ((0)),"
        str_qry += " [mab_pardakht] [numeric] (15, 2) NOT NULL CONSTRAINT [DF__DaramadTax2__mab_p__6C953616] DEFAULT ((0)),"
        str_qry += " [id_moshtari] [nvarchar] (100) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__id_mo__6D895A4F] DEFAULT (''),"
        str_qry += " [moshtari] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__mosht__6E7D7E88] DEFAULT (''),"
        str_qry += " [noe_kala] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__noe_k__6F71A2C1] DEFAULT (''),"
        str_qry += " [noe_moamele] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF__DaramadTax2__noe_m__7065C6FA] DEFAULT (''),"
        str_qry += " [code_m1] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___657E2433] DEFAULT ((0)),"
        str_qry += " [code_m2] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___6672486C] DEFAULT ((0)),"
        str_qry += " [code_m3] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__code___67666CA5] DEFAULT ((0)),"
        str_qry += " [gv] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__gv__5C49BFB4] DEFAULT ((0)),"
        str_qry += " [zv] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__zv__5D3DE3ED] DEFAULT ((0)),"
        str_qry += " [mv1] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__mv1__5E320826] DEFAULT ((0)),"
        str_qry += " [mv2] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__mv2__5F262C5F] DEFAULT ((0)),"
        str_qry += " [mv3] [int] NOT NULL CONSTRAINT [DF__DaramadTax2__mv3__601A5098] DEFAULT ((0))"
        str_qry += " )"
        ' The DaramadTax2 key is the header key plus r. MoamelatTax relies on this when it joins
        ' lines to headers on salmali, code_s and the five region codes.
        str_qry += " ALTER TABLE [dbo].[DaramadTax2] ADD CONSTRAINT [PK_DaramadTax2] PRIMARY KEY CLUSTERED  ([salmali], [code_s], [r], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' The first MoamelatTax definition is created before the extra DaramadTax1 columns exist;
        ' the ALTER VIEW further down redefines it. On a database without this view, the CREATE is
        ' what gives that ALTER something to alter. Here AddressAll sits on the optional side of
        ' both RIGHT JOINs, so every DaramadTax1 row appears in the view.
        objDbfunctions.FunQry(" CREATE VIEW MoamelatTax AS SELECT        DaramadTax1.salmali, DaramadTax1.code_s, AddressAll.Name, AddressAll.Nam, DaramadTax2.mab_khales, DaramadTax2.mab_arzesh, DaramadTax2.takhfif,                   DaramadTax2.NameKala, AddressAll.Noe_sh, AddressAll.Noe_f, AddressAll.ShEgtesadi, AddressAll.Address, AddressAll.ShMeli, AddressAll.IdOs, AddressAll.IdSh,                         DaramadTax1.noe_kala, DaramadTax1.code_a, DaramadTax1.code_sh, DaramadTax1.code_b, DaramadTax1.code_da, DaramadTax1.code_dy, DaramadTax2.mab_bad,        DaramadTax1.noe_moamele, DaramadTax2.date_s, DaramadTax2.tadad FROM            AddressAll RIGHT OUTER JOIN                  DaramadTax2 RIGHT OUTER JOIN               DaramadTax1 ON DaramadTax2.code_dy = DaramadTax1.code_dy AND DaramadTax2.code_da = DaramadTax1.code_da AND DaramadTax2.code_b = DaramadTax1.code_b AND              DaramadTax2.code_sh = DaramadTax1.code_sh AND DaramadTax2.code_a = DaramadTax1.code_a AND DaramadTax2.salmali = DaramadTax1.salmali AND        DaramadTax2.code_s = DaramadTax1.code_s ON AddressAll.Id = DaramadTax1.id_moshtari ", ClsFunction.DataType.DataTable)

        ' These DaramadTax1 columns default to '' or to 0, so headers that already exist read as
        ' empty in each of them. The reworked MoamelatTax view selects ShenaseM through
        ' DateTSabtM, TaxId and NumberEdit, so the ADDs must come first.
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  ShenaseM  [nvarchar](50)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  VaziyatM  [nvarchar](50)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  DateSabtM  [nvarchar](10)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  ErsalDastiM  bit    NOT NULL DEFAULT(0)   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  ErrorM  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  KarbarM  [nvarchar](max)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  DateTSabtM  [nvarchar](10)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  TaxId  [nvarchar](50)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  TaxIdTemp  [nvarchar](50)    NOT NULL DEFAULT('')   ", ClsFunction.DataType.DataTable)
        ' NumberEdit starts at -1 in every existing row, not 0. A header never given a value is
        ' therefore distinguishable from one explicitly set to 0.
        objDbfunctions.FunQry(" ALTER TABLE DaramadTax1  ADD  NumberEdit  int   NOT NULL DEFAULT(-1)      ", ClsFunction.DataType.DataTable)

        ' DaramadTax1 is the preserved side of the redefined view. Each header yields one row per
        ' matching DaramadTax2 line, or a single row with NULL line fields when it has none.
        ' Noe_sh maps 0, 1 and 2 to fixed labels and anything else to a fourth, so an unmatched
        ' AddressAll with Noe_sh NULL gets that fourth label. RavwshTasviya maps 0 and 1 and sends
        ' every other value, for example 2, to the third label.
        objDbfunctions.FunQry(" Alter VIEW MoamelatTax AS SELECT        DaramadTax1.salmali, DaramadTax1.code_s, AddressAll.Name, AddressAll.Nam, DaramadTax2.mab_khales, DaramadTax2.mab_arzesh, DaramadTax2.takhfif,                   DaramadTax2.NameKala,  case when Noe_sh=0 then N'حقیقی' else case when Noe_sh=1 then N'حقوقی' else case when Noe_sh=2 then N'مشارکت مدنی' else N'اتباع غیرایرانی' end end end as Noe_sh , AddressAll.Noe_f, AddressAll.ShEgtesadi, AddressAll.Address, AddressAll.ShMeli, AddressAll.IdOs, AddressAll.IdSh,                         DaramadTax1.noe_kala, DaramadTax1.code_a, DaramadTax1.code_sh, DaramadTax1.code_b, DaramadTax1.code_da, DaramadTax1.code_dy, DaramadTax2.mab_bad,        DaramadTax1.noe_moamele, DaramadTax1.date_s, DaramadTax2.tadad,case when RavwshTasviya=0 then N'نقدی' else case when RavwshTasviya=1 then N'نسیه' else N'نقدی / نسیه' end end as RavwshTasviya, DaramadTax2.VahedKala  ,DaramadTax1.ShenaseM,DaramadTax1.VaziyatM,DaramadTax1.DateSabtM,DaramadTax1.ErsalDastiM,DaramadTax1.ErrorM,DaramadTax1.KarbarM,DaramadTax1.DateTSabtM, dbo.AddressAll.CodePOsti, tafsili_hasabKala.NameKala AS NameKalaA, tafsili_hasabKala.ShE, tafsili_hasabKala.ShO, tafsili_hasabKala.UnitCode, tafsili_hasabKala.UnitName, tafsili_hasabKala.ArzeshAfzode,DaramadTax1.TaxId,DaramadTax1.NumberEdit,DaramadTax1.ShGarardad FROM            DaramadTax1 LEFT OUTER JOIN                   DaramadTax2 LEFT OUTER JOIN                       tafsili_hasabKala ON DaramadTax2.code_da = tafsili_hasabKala.code_da AND DaramadTax2.code_dy = tafsili_hasabKala.code_dy AND DaramadTax2.code_t2 = tafsili_hasabKala.code_t2 AND                  DaramadTax2.code_t = tafsili_hasabKala.code_t AND DaramadTax2.code_m = tafsili_hasabKala.code_m AND DaramadTax2.code_k = tafsili_hasabKala.code_k AND               DaramadTax2.code_g = tafsili_hasabKala.code_g AND DaramadTax2.salmali = tafsili_hasabKala.salmali ON DaramadTax1.code_dy = DaramadTax2.code_dy AND               DaramadTax1.code_da = DaramadTax2.code_da AND DaramadTax1.code_b = DaramadTax2.code_b AND DaramadTax1.code_sh = DaramadTax2.code_sh AND               DaramadTax1.code_a = DaramadTax2.code_a AND DaramadTax1.salmali = DaramadTax2.salmali AND DaramadTax1.code_s = DaramadTax2.code_s LEFT OUTER JOIN              AddressAll ON DaramadTax1.id_moshtari = AddressAll.Id ", ClsFunction.DataType.DataTable)

        ' daryaft_show_kol is rebuilt around daryaft2. daryaft1 is the optional side of the RIGHT
        ' JOIN, so a daryaft2 line with no header still appears. Each lookup after it is a LEFT
        ' JOIN that only adds columns and never removes a line.
        str_qry = " ALTER VIEW [dbo].[daryaft_show_kol]"
        str_qry += " AS"
        ' date falls back to daryaft2.date_daryaft when there is no daryaft1 header or that
        ' header's date is NULL.
        str_qry += " SELECT        daryaft2.salmali, daryaft2.code_d, isnull( daryaft1.date ,daryaft2.date_daryaft) as date, daryaft1.sharh, daryaft1.sanad, daryaft1.falag, daryaft2.r, daryaft1.nagde, daryaft1.code_g_daryaftkonande, "
        str_qry += "                         daryaft1.code_k_daryaftkonande, daryaft1.code_m_daryaftkonande, daryaft1.code_t_daryaftkonande, daryaft1.code_t2_daryaftkonande, daryaft1.code_gv_daryaftkonande, "
        str_qry += "                         daryaft1.code_zv_daryaftkonande, daryaft1.code_g_daramad, daryaft1.code_k_daramad, daryaft1.code_m_daramad, daryaft1.code_t_daramad, daryaft1.code_t2_daramad, "
        str_qry += "                         daryaft1.code_gv_daramad, daryaft1.code_zv_daramad, daryaft1.mablag_nagd, daryaft1.sh_phish, daryaft2.mablag_chek, daryaft2.sh_chek, daryaft2.date_chek, daryaft2.sh_jari, "
        str_qry += "                         daryaft2.code_bank_shobe, nagde_vagozari_bank_max.code_g_daramad AS code_g_daramad_r, nagde_vagozari_bank_max.code_k_daramad AS code_k_daramad_r, "
        str_qry += "                         nagde_vagozari_bank_max.code_m_daramad AS code_m_daramad_r, nagde_vagozari_bank_max.code_t_daramad AS code_t_daramad_r, nagde_vagozari_bank_max.code_t2_daramad AS code_t2_daramad_r, "
        str_qry += "                         daryaft2.code_g_h_a, daryaft2.code_k_h_a, daryaft2.code_m_h_a, daryaft2.code_t_h_a, daryaft2.code_t2_h_a, daryaft2.code_gv_h_a, daryaft2.code_zv_h_a, daryaft2.code_g_t_a, "
        str_qry += "                         daryaft2.code_k_t_a, daryaft2.code_m_t_a, daryaft2.code_t_t_a, daryaft2.code_t2_t_a, daryaft2.code_gv_t_a, daryaft2.code_zv_t_a, daryaft2.shomare_parvand, "
        ' These codes are built by concatenating the group and member numbers as text. code_groh
        ' 12 and code_m 5 give '125'. With no matching zirgroh_vabaste_3 row, either part is NULL,
        ' and so is the whole code.
        str_qry += "                        CAST(zirgroh_vabaste_3.code_groh AS nvarchar(10)) + CAST(zirgroh_vabaste_3.code_m AS nvarchar(10)) AS code_h_zv_daramad, nagde_vagozari_bank_max.code_h_daramd AS code_h_daramad_r, "
        str_qry += "                         nagde_vagozari_bank_max.name_h_daramad AS name_h_daramad_r, code_hasab_3.code_h AS code_h_h_a, code_hasab_3.name_m AS name_h_h_a, CAST(zirgroh_vabaste_2.code_groh AS nvarchar(10)) "
        str_qry += "                         + CAST(zirgroh_vabaste_2.code_m AS nvarchar(10)) AS code_h_zv_h_a, zirgroh_vabaste_2.name_m AS name_h_zv_h_a, code_hasab_4.code_h AS code_h_t_a, code_hasab_4.name_m AS name_h_t_a, "
        str_qry += "                         CAST(zirgroh_vabaste_3.code_groh AS nvarchar(10)) + CAST(zirgroh_vabaste_3.code_m AS nvarchar(10)) AS code_h_zv_t_a, zirgroh_vabaste_3.name_m AS name_h_zv_t_a, daryaft2.noe_chek, "
        str_qry += "                          shobe_show.name_b + N' - ' + shobe_show.name AS name_bank_shobe, daryaft1.shomare_parvand1, daryaft2.id, daryaft2.noe, daryaft2.saheb_chek, "
        str_qry += "                         nagde_vagozari_bank_max.code_g_bankr AS code_g_bank, nagde_vagozari_bank_max.code_k_bankr AS code_k_bank, nagde_vagozari_bank_max.code_m_bankr AS code_m_bank, "
        str_qry += "                          nagde_vagozari_bank_max.code_t_bankr AS code_t_bank, nagde_vagozari_bank_max.code_t2_bankr AS code_t2_bank, daryaft2.vaziat, daryaft2.vaziat_farsi, daryaft2tarikhtagir_show_max.datetavafogi, "
        str_qry += "                          nagde_vagozari_bank_max.code_h_bank, nagde_vagozari_bank_max.name_h_bank, daryaft2.salmali_aval, daryaft2.IdNagde, daryaft2.sabt, daryaft2.flag, daryaft2.date_daryaft, "
        ' id_r comes out as 0 instead of NULL whenever no nagde_vagozari_bank_max row matches the
        ' line's IdNagde and id.
        str_qry += "                         CASE WHEN nagde_vagozari_bank_max.id_r IS NOT NULL THEN nagde_vagozari_bank_max.id_r ELSE 0 END AS id_r, nagde_vagozari_bank_max.code_gv_daramad AS code_gv_daramad_r, "
        str_qry += "                         nagde_vagozari_bank_max.code_zv_daramad AS code_zv_daramad_r, daryaft2.code_a, daryaft2.code_sh, daryaft2.code_b, daryaft2.code_da, daryaft2.code_dy, daryaft2.SharhChek, "
        str_qry += "                          daryaft2.noe_chekA, daryaft2.IdKh, daryaft2.IdDa, daryaft2.IdVo, daryaft2.IdNe"
        ' The header join uses the five region codes plus salmali and code_d. A line whose header
        ' differs in any one of them is shown with NULL header fields.
        str_qry += "   FROM            daryaft1 RIGHT OUTER JOIN"
        str_qry += "                         daryaft2 ON daryaft1.code_dy = daryaft2.code_dy AND daryaft1.code_da = daryaft2.code_da AND daryaft1.code_b = daryaft2.code_b AND daryaft1.code_sh = daryaft2.code_sh AND "
        str_qry += "                        daryaft1.code_a = daryaft2.code_a AND daryaft1.salmali = daryaft2.salmali AND daryaft1.code_d = daryaft2.code_d LEFT OUTER JOIN"
        str_qry += "                         zirgroh_vabaste AS zirgroh_vabaste_2 ON daryaft2.code_dy = zirgroh_vabaste_2.code_dy AND daryaft2.code_da = zirgroh_vabaste_2.code_da AND daryaft2.code_b = zirgroh_vabaste_2.code_b AND "
        str_qry += "                         daryaft2.code_sh = zirgroh_vabaste_2.code_sh AND daryaft2.code_a = zirgroh_vabaste_2.code_a AND daryaft2.salmali = zirgroh_vabaste_2.salmali AND "
        str_qry += "                        daryaft2.code_gv_h_a = zirgroh_vabaste_2.code_groh AND daryaft2.code_zv_h_a = zirgroh_vabaste_2.code_m LEFT OUTER JOIN"
        str_qry += "                        code_hasab AS code_hasab_3 ON daryaft2.code_dy = code_hasab_3.code_dy AND daryaft2.code_da = code_hasab_3.code_da AND daryaft2.code_b = code_hasab_3.code_b AND "
        str_qry += "                        daryaft2.code_sh = code_hasab_3.code_sh AND daryaft2.code_a = code_hasab_3.code_a AND daryaft2.salmali = code_hasab_3.salmali AND daryaft2.code_g_h_a = code_hasab_3.code_g AND "
        str_qry += "                       daryaft2.code_k_h_a = code_hasab_3.code_k AND daryaft2.code_m_h_a = code_hasab_3.code_m AND daryaft2.code_t_h_a = code_hasab_3.code_t AND "
        str_qry += "                        daryaft2.code_t2_h_a = code_hasab_3.code_t2 LEFT OUTER JOIN"
        str_qry += "                         daryaft2tarikhtagir_show_max ON daryaft2.code_dy = daryaft2tarikhtagir_show_max.code_dy AND daryaft2.code_da = daryaft2tarikhtagir_show_max.code_da AND "
        str_qry += "                        daryaft2.code_b = daryaft2tarikhtagir_show_max.code_b AND daryaft2.code_sh = daryaft2tarikhtagir_show_max.code_sh AND daryaft2.code_a = daryaft2tarikhtagir_show_max.code_a AND "
        str_qry += "                        daryaft2.id = daryaft2tarikhtagir_show_max.id AND daryaft2.salmali = daryaft2tarikhtagir_show_max.salmali AND daryaft2.code_d = daryaft2tarikhtagir_show_max.code_d LEFT OUTER JOIN"
        str_qry += "                         nagde_vagozari_bank_max ON daryaft2.code_dy = nagde_vagozari_bank_max.code_dy AND daryaft2.code_da = nagde_vagozari_bank_max.code_da AND "
        str_qry += "                         daryaft2.code_b = nagde_vagozari_bank_max.code_b AND daryaft2.code_sh = nagde_vagozari_bank_max.code_sh AND daryaft2.code_a = nagde_vagozari_bank_max.code_a AND "
        str_qry += "                         daryaft2.IdNagde = nagde_vagozari_bank_max.id_r AND daryaft2.salmali = nagde_vagozari_bank_max.salmali AND daryaft2.id = nagde_vagozari_bank_max.id LEFT OUTER JOIN"
        str_qry += "                        code_hasab AS code_hasab_4 ON daryaft2.code_dy = code_hasab_4.code_dy AND daryaft2.code_da = code_hasab_4.code_da AND daryaft2.code_b = code_hasab_4.code_b AND "
        str_qry += "                        daryaft2.code_sh = code_hasab_4.code_sh AND daryaft2.code_a = code_hasab_4.code_a AND daryaft2.code_t2_t_a = code_hasab_4.code_t2 AND daryaft2.code_t_t_a = code_hasab_4.code_t AND "
        str_qry += "                       daryaft2.code_m_t_a = code_hasab_4.code_m AND daryaft2.code_k_t_a = code_hasab_4.code_k AND daryaft2.code_g_t_a = code_hasab_4.code_g AND "
        str_qry += "                       daryaft2.salmali = code_hasab_4.salmali LEFT OUTER JOIN"
        str_qry += "                       code_hasab ON daryaft2.code_dy = code_hasab.code_dy AND daryaft2.code_da = code_hasab.code_da AND daryaft2.code_b = code_hasab.code_b AND "
        str_qry += "                       daryaft2.code_sh = code_hasab.code_sh AND daryaft2.code_a = code_hasab.code_a AND daryaft2.salmali = code_hasab.salmali AND daryaft2.code_t2_bank = code_hasab.code_t2 AND "
        str_qry += "                       daryaft2.code_t_bank = code_hasab.code_t AND daryaft2.code_m_bank = code_hasab.code_m AND daryaft2.code_k_bank = code_hasab.code_k AND "
        str_qry += "                       daryaft2.code_g_bank = code_hasab.code_g LEFT OUTER JOIN"
        str_qry += "                       zirgroh_vabaste AS zirgroh_vabaste_3 ON daryaft2.code_dy = zirgroh_vabaste_3.code_dy AND daryaft2.code_da = zirgroh_vabaste_3.code_da AND daryaft2.code_b = zirgroh_vabaste_3.code_b AND "
        str_qry += "                        daryaft2.code_sh = zirgroh_vabaste_3.code_sh AND daryaft2.code_a = zirgroh_vabaste_3.code_a AND daryaft2.code_zv_t_a = zirgroh_vabaste_3.code_m AND "
        str_qry += "                        daryaft2.code_gv_t_a = zirgroh_vabaste_3.code_groh AND daryaft2.salmali = zirgroh_vabaste_3.salmali FULL OUTER JOIN"
        ' shobe_show is FULL OUTER JOINed on the region codes and code_bank_shobe. A branch
        ' matching no line would carry NULL daryaft2 columns, but the WHERE below drops it,
        ' because a NULL r fails both tests.
        str_qry += "                        shobe_show ON daryaft2.code_dy = shobe_show.code_dy AND daryaft2.code_da = shobe_show.code_da AND daryaft2.code_b = shobe_show.code_ba AND "
        str_qry += "                        daryaft2.code_sh = shobe_show.code_sha AND daryaft2.code_a = shobe_show.code_a AND daryaft2.code_bank_shobe = shobe_show.code"
        ' r is compared with the text '0', which SQL Server converts to r's type before comparing.
        ' A line with r equal to 0 or NULL is left out.
        str_qry += "  WHERE        (daryaft2.r > '0') AND (daryaft2.r IS NOT NULL)"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)


        ' Lookup of measurement units keyed on UnitCode. The key stops the inserts below from
        ' producing duplicate codes when the batch is sent again.
        str_qry = " CREATE TABLE [dbo].[TaxMeasurementUnit]"
        str_qry += " ("
        str_qry += " [UnitCode] [nvarchar] (6) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [UnitName] [nvarchar] (200) COLLATE Arabic_CI_AS NOT NULL"
        str_qry += " )"
        str_qry += " ALTER TABLE [dbo].[TaxMeasurementUnit] ADD CONSTRAINT [PK_TaxMeasurementUnit] PRIMARY KEY CLUSTERED  ([UnitCode])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' All 85 unit rows are appended to one string and sent as a single batch. UnitCode is
        ' text, so '161', '1610' and '16100' are distinct keys, and the list runs in text order
        ' rather than numeric order. On a later run, each INSERT that repeats an existing code
        ' violates PK_TaxMeasurementUnit instead of adding a row.
        str_qry = " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'161', N'برگ')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1610', N'کلاف')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16100', N'میلی لیتر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16101', N'میلی متر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16102', N'میلی گرم')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16103', N'ساعت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16104', N'روز')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16105', N'تن کیلومتر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16108', N'لیوان')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1611', N'لنگه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16110', N'ثانیه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16111', N'دقیقه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16112', N'ماه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16113', N'سال')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16114', N'قطعه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16115', N'سانتی متر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16116', N'سانتی متر مربع')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'16117', N'نوبت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1612', N'عدل')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1613', N'جعبه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1614', N'گالن')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1615', N'کیسه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1616', N'نخ')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1617', N'جلد')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1618', N'توپ')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1619', N'ست')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'162', N'تیوب')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1620', N'دست')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1622', N'گرم')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1624', N'کارتن')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1625', N'سطل')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1626', N'تانکر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1627', N'عدد')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1628', N'بسته')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1629', N'پاکت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'163', N'قالب')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1630', N'رول(حلقه)')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1631', N'دستگاه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1632', N'فروند')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1633', N'سیلندر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1635', N'قرقره')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1636', N'جام')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1637', N'لیتر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1638', N'بطری')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1639', N'بشکه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'164', N'کیلوگرم')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1640', N'تخته')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1641', N'رول')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1642', N'طاقه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1643', N'جفت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1644', N'قوطی')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1645', N'مترمربع')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1646', N'شاخه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1647', N'مترمکعب')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1648', N'دبه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1649', N'پالت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'165', N'متر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1650', N'ساشه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1651', N'بانکه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1652', N'شعله')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1653', N'واحد')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1654', N'ورق')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1656', N'بندیل')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1659', N'چلیک')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'166', N'صفحه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1660', N'شانه')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1661', N'دوجین')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1665', N'شیت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1666', N'مخزن')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1668', N'رینگ(حلقه)')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1669', N'کیلووات ساعت')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1673', N'قراص')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1676', N'نفر')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1678', N'قیراط')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1679', N'فوت مربع')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'168', N'حلب')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1680', N'طغرا')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1683', N'کپسول')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1684', N'سبد')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1687', N'فاقد بسته بندی')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1689', N'ثوب')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'169', N'تن')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1690', N'نیم دوجین')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1693', N'کارتن(mastercase)')"
        str_qry += " INSERT [dbo].[TaxMeasurementUnit] ([UnitCode], [UnitName]) VALUES (N'1694', N'قراصه(bundle)')"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' Amar_project joins sanad to sanad2show on year, region, group and account codes, then to
        ' zirgroh_vabaste. The WHERE tests sanad2show columns, so rows where that side is NULL are
        ' removed, and the outer joins contribute no unmatched rows.
        str_qry = " CREATE VIEW [dbo].[Amar_project]"
        str_qry += " AS"
        str_qry += " SELECT     TOP (100) PERCENT dbo.sanad2show.mab_bad, dbo.sanad2show.code_g, dbo.sanad2show.code_k, dbo.zirgroh_vabaste.name_m, dbo.zirgroh_vabaste.code_boje, dbo.sanad2show.mab_bas, dbo.zirgroh_vabaste.salmali, dbo.zirgroh_vabaste.code_a, dbo.zirgroh_vabaste.code_sh, "
        str_qry += "                  dbo.zirgroh_vabaste.code_b, dbo.zirgroh_vabaste.code_da, dbo.zirgroh_vabaste.code_dy, dbo.sanad2show.code_goroh, dbo.sanad2show.code_zirgoroh, dbo.sanad2show.code_m1, dbo.sanad2show.code_m2, dbo.sanad2show.code_m3, dbo.sanad.noe"
        str_qry += " FROM        dbo.sanad LEFT OUTER JOIN"
        str_qry += "               dbo.sanad2show ON dbo.sanad.code_t2 = dbo.sanad2show.code_t2 AND dbo.sanad.code_t = dbo.sanad2show.code_t AND dbo.sanad.code_m = dbo.sanad2show.code_m AND dbo.sanad.code_k = dbo.sanad2show.code_k AND dbo.sanad.code_g = dbo.sanad2show.code_g AND "
        str_qry += "               dbo.sanad.code_zirgoroh = dbo.sanad2show.code_zirgoroh AND dbo.sanad.code_goroh = dbo.sanad2show.code_goroh AND dbo.sanad.code_dy = dbo.sanad2show.code_dy AND dbo.sanad.code_da = dbo.sanad2show.code_da AND dbo.sanad.code_b = dbo.sanad2show.code_b AND "
        str_qry += "             dbo.sanad.code_sh = dbo.sanad2show.code_sh AND dbo.sanad.code_a = dbo.sanad2show.code_a AND dbo.sanad.code_s = dbo.sanad2show.code_s AND dbo.sanad.salmali = dbo.sanad2show.salmali RIGHT OUTER JOIN"
        str_qry += "              dbo.zirgroh_vabaste ON dbo.sanad2show.code_m3 = dbo.zirgroh_vabaste.code_m3 AND dbo.sanad2show.code_m2 = dbo.zirgroh_vabaste.code_m2 AND dbo.sanad2show.code_m1 = dbo.zirgroh_vabaste.code_m1 AND dbo.sanad2show.code_goroh = dbo.zirgroh_vabaste.code_groh AND "
        str_qry += "             dbo.sanad2show.code_zirgoroh = dbo.zirgroh_vabaste.code_m AND dbo.sanad2show.salmali = dbo.zirgroh_vabaste.salmali AND dbo.sanad2show.code_a = dbo.zirgroh_vabaste.code_a AND dbo.sanad2show.code_sh = dbo.zirgroh_vabaste.code_sh AND "
        str_qry += "             dbo.sanad2show.code_b = dbo.zirgroh_vabaste.code_b AND dbo.sanad2show.code_da = dbo.zirgroh_vabaste.code_da AND dbo.sanad2show.code_dy = dbo.zirgroh_vabaste.code_dy"
        ' The two OR branches apply the same test, so the filter amounts to mab_bad > 0, code_g =
        ' 8 and code_k <> 1. A row with code_g 8 and code_k 1 is excluded.
        str_qry += " WHERE     (dbo.sanad2show.mab_bad > 0) AND (dbo.sanad2show.code_g = 8) AND (dbo.sanad2show.code_k <> 1) OR"
        str_qry += "             (dbo.sanad2show.mab_bad > 0) AND (dbo.sanad2show.code_g = 8) AND (dbo.sanad2show.code_k <> 1)"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' Etebarat_hesab pairs an account (g, k, m, t, t2 with v, zv and m1 to m3) with a second
        ' account in the _m columns, plus taraf, form and the region codes. Only salmali, taraf,
        ' the five main account codes, form and the region codes are NOT NULL.
        str_qry = "   CREATE TABLE [dbo].[Etebarat_hesab]"
        str_qry += " ("
        str_qry += " [salmali] [int] NOT NULL,"
        str_qry += " [taraf] [int] NOT NULL,"
        str_qry += " [g] [int] NOT NULL,"
        str_qry += " [k] [int] NOT NULL,"
        str_qry += " [m] [int] NOT NULL,"
        str_qry += " [t] [int] NOT NULL,"
        str_qry += " [t2] [int] NOT NULL,"
        str_qry += " [v] [int] NULL,"
        str_qry += " [zv] [int] NULL,"
        str_qry += " [m1] [int] NULL,"
        str_qry += " [m2] [int] NULL,"
        str_qry += " [m3] [int] NULL,"
        str_qry += " [g_m] [int] NULL,"
        str_qry += " [k_m] [int] NULL,"
        str_qry += " [m_m] [int] NULL,"
        str_qry += " [t_m] [int] NULL,"
        str_qry += " [t2_m] [int] NULL,"
        str_qry += " [v_m] [int] NULL,"
        str_qry += " [vz_m] [int] NULL,"
        str_qry += " [m1_m] [int] NULL,"
        str_qry += " [m2_m] [int] NULL,"
        str_qry += " [m3_m] [int] NULL,"
        str_qry += " [form] [int] NOT NULL,"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL"
        str_qry += " )"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' Hesabetebar resolves both accounts of each Etebarat_hesab row to code_h and name_h
        ' through two LEFT JOINs to serch_hasab. The first matches on g to t2, the second on g_m
        ' to t2_m. A row whose account is not found keeps NULL names rather than disappearing.
        str_qry = " CREATE VIEW [dbo].[Hesabetebar]"
        str_qry += " AS "
        str_qry += "  SELECT     dbo.Etebarat_hesab.salmali, dbo.Etebarat_hesab.taraf, dbo.Etebarat_hesab.g, dbo.Etebarat_hesab.k, dbo.Etebarat_hesab.m, dbo.Etebarat_hesab.t, dbo.Etebarat_hesab.t2, dbo.Etebarat_hesab.v, dbo.Etebarat_hesab.zv, dbo.Etebarat_hesab.m1, dbo.Etebarat_hesab.m2, "
        str_qry += "           dbo.Etebarat_hesab.m3, dbo.Etebarat_hesab.g_m, dbo.Etebarat_hesab.k_m, dbo.Etebarat_hesab.m_m, dbo.Etebarat_hesab.t_m, dbo.Etebarat_hesab.t2_m, dbo.Etebarat_hesab.v_m, dbo.Etebarat_hesab.vz_m, dbo.Etebarat_hesab.m1_m, dbo.Etebarat_hesab.m2_m, "
        str_qry += "           dbo.Etebarat_hesab.m3_m, dbo.Etebarat_hesab.form, dbo.Etebarat_hesab.code_a, dbo.Etebarat_hesab.code_sh, dbo.Etebarat_hesab.code_b, dbo.Etebarat_hesab.code_da, dbo.Etebarat_hesab.code_dy, serch_hasab_1.code_h, serch_hasab_1.name_h, "
        str_qry += "          dbo.serch_hasab.code_h AS code_h_m, dbo.serch_hasab.name_h AS name_h_m"
        str_qry += "  FROM        dbo.Etebarat_hesab LEFT OUTER JOIN"
        str_qry += "           dbo.serch_hasab AS serch_hasab_1 ON dbo.Etebarat_hesab.g = serch_hasab_1.code_g AND dbo.Etebarat_hesab.k = serch_hasab_1.code_k AND dbo.Etebarat_hesab.m = serch_hasab_1.code_m AND dbo.Etebarat_hesab.t = serch_hasab_1.code_t AND "
        str_qry += "           dbo.Etebarat_hesab.t2 = serch_hasab_1.code_t2 AND dbo.Etebarat_hesab.salmali = serch_hasab_1.salmali AND dbo.Etebarat_hesab.code_a = serch_hasab_1.code_a AND dbo.Etebarat_hesab.code_sh = serch_hasab_1.code_sh AND "
        str_qry += "           dbo.Etebarat_hesab.code_b = serch_hasab_1.code_b AND dbo.Etebarat_hesab.code_da = serch_hasab_1.code_da AND dbo.Etebarat_hesab.code_dy = serch_hasab_1.code_dy LEFT OUTER JOIN"
        str_qry += "           dbo.serch_hasab ON dbo.Etebarat_hesab.g_m = dbo.serch_hasab.code_g AND dbo.Etebarat_hesab.k_m = dbo.serch_hasab.code_k AND dbo.Etebarat_hesab.m_m = dbo.serch_hasab.code_m AND dbo.Etebarat_hesab.t_m = dbo.serch_hasab.code_t AND "
        str_qry += "           dbo.Etebarat_hesab.t2_m = dbo.serch_hasab.code_t2 AND dbo.Etebarat_hesab.code_a = dbo.serch_hasab.code_a AND dbo.Etebarat_hesab.code_sh = dbo.serch_hasab.code_sh AND dbo.Etebarat_hesab.code_b = dbo.serch_hasab.code_b AND "
        str_qry += "    dbo.Etebarat_hesab.code_da = dbo.serch_hasab.code_da And dbo.Etebarat_hesab.code_dy = dbo.serch_hasab.code_dy"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' CodeSEtebar is added before the sanad view and Etebar_sabt select it, and existing
        ' sanad2 lines get 0.
        objDbfunctions.FunQry(" ALTER  TABLE  sanad2  ADD   CodeSEtebar  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' noe_bad_bas is 1 for a line with mab_bad > 0 and 2 otherwise. When code_mh and
        ' code_zirgoroh are both above 0, code_h_m is the trimmed code_h followed by code_goroh
        ' and code_zirgoroh, so '1101', 3 and 7 give '110137', and name_h_m takes the
        ' zirgroh_vabaste name. Otherwise both fall back to the plain account. sanad1 is
        ' preserved, so a header without lines still appears.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[sanad] AS SELECT        sanad1.salmali, sanad1.code_s, sanad1.date_s, sanad1.sharh, sanad1.taraz, sanad1.sabt_m, sanad1.sabt_g, sanad1.sum_bad, sanad1.sum_bas, sanad1.ekhtalaf,       sanad2.r, sanad2.code_h, sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_mh, sanad2.sharh_articl, sanad2.mab_bad,      sanad2.mab_bas, code_hasab.name_m, markaz_hazene.name_m AS name_ma, sanad1.id, isnull(sanad1.noe,0) as noe , CASE WHEN sanad2.mab_bad > 0 THEN 1 ELSE 2 END AS noe_bad_bas,       CASE WHEN sanad2.code_mh > 0 AND sanad2.code_zirgoroh > 0 THEN ltrim(rtrim(CAST(sanad2.code_h AS nvarchar(25)))) + CAST(sanad2.code_goroh AS nvarchar(10))     + CAST(sanad2.code_zirgoroh AS nvarchar(10)) ELSE sanad2.code_h END AS code_h_m, CASE WHEN sanad2.code_mh > 0 AND      sanad2.code_zirgoroh > 0 THEN zirgroh_vabaste.name_m ELSE code_hasab.name_m END AS name_h_m, sanad1.code_sal, sanad2.sh_atf, isnull(sanad2.noe_atf,'') as noe_atf, sanad2.shomare,      sanad2.dae_ch, sanad2.code_hd, sanad2.code_gd, sanad2.code_kd, sanad2.code_md, sanad2.code_td, sanad2.vagh, sanad1.code_a, sanad1.code_sh,    sanad1.code_b, sanad1.code_da, sanad1.code_dy, sanad2.chek, sanad2.sh_fish, sanad2.code_t2, sanad2.code_goroh, sanad2.code_zirgoroh,   zirgroh_vabaste.name_m AS name_vabaste,sanad2.CodeSEtebar, dbo.sanad1.Atf   FROM            zirgroh_vabaste RIGHT OUTER JOIN    sanad2 ON zirgroh_vabaste.salmali = sanad2.salmali  AND zirgroh_vabaste.code_m3 = sanad2.code_m3  AND zirgroh_vabaste.code_m2 = sanad2.code_m2 AND zirgroh_vabaste.code_m1 = sanad2.code_m1 AND zirgroh_vabaste.code_m = sanad2.code_zirgoroh AND zirgroh_vabaste.code_groh = sanad2.code_goroh AND     zirgroh_vabaste.code_a = sanad2.code_a AND zirgroh_vabaste.code_sh = sanad2.code_sh AND zirgroh_vabaste.code_b = sanad2.code_b AND       zirgroh_vabaste.code_da = sanad2.code_da AND zirgroh_vabaste.code_dy = sanad2.code_dy LEFT OUTER JOIN     code_hasab ON sanad2.code_t2 = code_hasab.code_t2 AND sanad2.code_dy = code_hasab.code_dy AND sanad2.code_da = code_hasab.code_da AND    sanad2.code_b = code_hasab.code_b AND sanad2.code_sh = code_hasab.code_sh AND sanad2.code_a = code_hasab.code_a AND sanad2.salmali = code_hasab.salmali AND     sanad2.code_g = code_hasab.code_g AND sanad2.code_k = code_hasab.code_k AND sanad2.code_m = code_hasab.code_m AND    sanad2.code_t = code_hasab.code_t RIGHT OUTER JOIN   sanad1 ON sanad2.code_dy = sanad1.code_dy AND sanad2.code_da = sanad1.code_da AND sanad2.code_b = sanad1.code_b AND     sanad2.code_sh = sanad1.code_sh AND sanad2.code_a = sanad1.code_a AND sanad2.salmali = sanad1.salmali AND sanad2.code_s = sanad1.code_s LEFT OUTER JOIN     ertabat_markaz_hazeine ON sanad2.code_dy = ertabat_markaz_hazeine.code_dy AND sanad2.code_da = ertabat_markaz_hazeine.code_da AND        sanad2.code_b = ertabat_markaz_hazeine.code_b AND sanad2.code_sh = ertabat_markaz_hazeine.code_sh AND sanad2.code_a = ertabat_markaz_hazeine.code_a AND       sanad2.code_g = ertabat_markaz_hazeine.code_g AND sanad2.salmali = ertabat_markaz_hazeine.salmali AND sanad2.code_k = ertabat_markaz_hazeine.code_k AND      sanad2.code_m = ertabat_markaz_hazeine.code_m AND sanad2.code_t = ertabat_markaz_hazeine.code_t AND sanad2.code_mh = ertabat_markaz_hazeine.code_mh LEFT OUTER JOIN       markaz_hazene ON ertabat_markaz_hazeine.code_dy = markaz_hazene.code_dy AND ertabat_markaz_hazeine.code_da = markaz_hazene.code_da AND     ertabat_markaz_hazeine.code_b = markaz_hazene.code_b AND ertabat_markaz_hazeine.code_sh = markaz_hazene.code_sh AND   ertabat_markaz_hazeine.code_a = markaz_hazene.code_a AND ertabat_markaz_hazeine.salmali = markaz_hazene.salmali AND   ertabat_markaz_hazeine.code_mh = markaz_hazene.code_m ", ClsFunction.DataType.DataTable)

        ' sanad_kol adds group and ledger names. kol_hasab and moein_hasab are INNER JOINs, so a
        ' sanad row whose group or ledger is missing for its year and region drops out. code_hasab
        ' and tafsili_hasab are LEFT JOINs and only supply names. Text fields are trimmed on both
        ' sides.
        str_qry = " ALTER VIEW [dbo].[sanad_kol]"
        str_qry += " AS"
        str_qry += " SELECT        sanad.salmali, sanad.code_s, sanad.date_s, sanad.sharh, sanad.taraz, sanad.sabt_m, sanad.sabt_g, sanad.sum_bad, sanad.sum_bas, sanad.ekhtalaf, sanad.r, "
        str_qry += "                         sanad.code_h, sanad.code_g, sanad.code_k, sanad.code_m, sanad.code_t, sanad.code_mh, LTRIM(RTRIM(sanad.sharh_articl)) AS sharh_articl, sanad.mab_bad, sanad.mab_bas, "
        str_qry += "                          sanad.name_m, sanad.id, sanad.noe, sanad.noe_bad_bas, sanad.code_h_m, sanad.name_h_m, sanad.code_sal, sanad.sh_atf, sanad.noe_atf, kol_hasab.code_h AS code_hk, "
        str_qry += "                         LTRIM(RTRIM(kol_hasab.name_k)) AS name_k, moein_hasab.code_h AS code_hm, LTRIM(RTRIM(moein_hasab.name_m)) AS name_mh, sanad.name_m AS name_t, sanad.shomare, sanad.code_a, "
        str_qry += "                         sanad.code_sh, sanad.code_b, sanad.code_da, sanad.code_dy, sanad.chek, sanad.sh_fish, sanad.code_t2, sanad.code_goroh, sanad.code_zirgoroh, tafsili_hasab.code_h AS code_ht,"
        str_qry += "                         LTRIM(RTRIM(tafsili_hasab.name_t)) AS name_ht, LTRIM(RTRIM(sanad.name_vabaste)) AS name_vabaste, code_hasab.name_m AS name_h, sanad.Atf"
        str_qry += " FROM            sanad INNER JOIN"
        str_qry += "                        kol_hasab ON sanad.salmali = kol_hasab.salmali AND sanad.code_g = kol_hasab.code_g AND sanad.code_k = kol_hasab.code_k AND sanad.code_a = kol_hasab.code_a AND "
        str_qry += "                      sanad.code_sh = kol_hasab.code_sh AND sanad.code_b = kol_hasab.code_b AND sanad.code_da = kol_hasab.code_da AND sanad.code_dy = kol_hasab.code_dy INNER JOIN"
        str_qry += "                      moein_hasab ON sanad.salmali = moein_hasab.salmali AND sanad.code_g = moein_hasab.code_g AND sanad.code_k = moein_hasab.code_k AND "
        str_qry += "                     sanad.code_m = moein_hasab.code_m AND sanad.code_a = moein_hasab.code_a AND sanad.code_sh = moein_hasab.code_sh AND sanad.code_b = moein_hasab.code_b AND "
        str_qry += "                    sanad.code_da = moein_hasab.code_da AND sanad.code_dy = moein_hasab.code_dy LEFT OUTER JOIN"
        str_qry += "                    code_hasab ON sanad.code_t2 = code_hasab.code_t2 AND sanad.code_dy = code_hasab.code_dy AND sanad.code_da = code_hasab.code_da AND "
        str_qry += "                   sanad.code_b = code_hasab.code_b AND sanad.code_sh = code_hasab.code_sh AND sanad.code_a = code_hasab.code_a AND sanad.code_t = code_hasab.code_t AND "
        str_qry += "                  sanad.code_m = code_hasab.code_m AND sanad.code_k = code_hasab.code_k AND sanad.code_g = code_hasab.code_g AND sanad.salmali = code_hasab.salmali LEFT OUTER JOIN"
        str_qry += "                 tafsili_hasab ON sanad.code_dy = tafsili_hasab.code_dy AND sanad.code_da = tafsili_hasab.code_da AND sanad.code_b = tafsili_hasab.code_b AND "
        str_qry += "                sanad.code_sh = tafsili_hasab.code_sh AND sanad.code_a = tafsili_hasab.code_a AND sanad.salmali = tafsili_hasab.salmali AND sanad.code_g = tafsili_hasab.code_g AND "
        str_qry += "                 sanad.code_k = tafsili_hasab.code_k AND sanad.code_m = tafsili_hasab.code_m AND sanad.code_t = tafsili_hasab.code_t"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry("SELECT         sanad.salmali,  sanad.code_s,  sanad.date_s,  sanad.sharh,  sanad.taraz,  sanad.sabt_m,  sanad.sabt_g,  sanad.sum_bad,  sanad.sum_bas,  sanad.ekhtalaf,  sanad.r,             sanad.code_h,  sanad.code_g,  sanad.code_k,  sanad.code_m,  sanad.code_t,  sanad.code_mh, LTRIM(RTRIM( sanad.sharh_articl)) AS sharh_articl,  sanad.mab_bad,  sanad.mab_bas,              sanad.name_m,  sanad.id,  sanad.noe,  sanad.noe_bad_bas,  sanad.code_h_m,  sanad.name_h_m,  sanad.code_sal,  sanad.sh_atf,  sanad.noe_atf,  kol_hasab.code_h AS code_hk,              LTRIM(RTRIM( kol_hasab.name_k)) AS name_k,  moein_hasab.code_h AS code_hm, LTRIM(RTRIM( moein_hasab.name_m)) AS name_mh,  sanad.name_m AS name_t,  sanad.shomare,  sanad.code_a,         sanad.code_sh,  sanad.code_b,  sanad.code_da,  sanad.code_dy,  sanad.chek,  sanad.sh_fish,  sanad.code_t2,  sanad.code_goroh,  sanad.code_zirgoroh,  tafsili_hasab.code_h AS code_ht,            LTRIM(RTRIM( tafsili_hasab.name_t)) AS name_ht, LTRIM(RTRIM( sanad.name_vabaste)) AS name_vabaste,  code_hasab.name_m AS name_h,  sanad.Atf FROM             sanad INNER JOIN        kol_hasab ON  sanad.salmali =  kol_hasab.salmali AND  sanad.code_g =  kol_hasab.code_g AND  sanad.code_k =  kol_hasab.code_k AND  sanad.code_a =  kol_hasab.code_a AND        sanad.code_sh =  kol_hasab.code_sh AND  sanad.code_b =  kol_hasab.code_b AND  sanad.code_da =  kol_hasab.code_da AND  sanad.code_dy =  kol_hasab.code_dy INNER JOIN       moein_hasab ON  sanad.salmali =  moein_hasab.salmali AND  sanad.code_g =  moein_hasab.code_g AND  sanad.code_k =  moein_hasab.code_k AND      sanad.code_m =  moein_hasab.code_m AND  sanad.code_a =  moein_hasab.code_a AND  sanad.code_sh =  moein_hasab.code_sh AND  sanad.code_b =  moein_hasab.code_b AND        sanad.code_da =  moein_hasab.code_da AND  sanad.code_dy =  moein_hasab.code_dy LEFT OUTER JOIN    code_hasab ON  sanad.code_t2 =  code_hasab.code_t2 AND  sanad.code_dy =  code_hasab.code_dy AND  sanad.code_da =  code_hasab.code_da AND             sanad.code_b =  code_hasab.code_b AND  sanad.code_sh =  code_hasab.code_sh AND  sanad.code_a =  code_hasab.code_a AND  sanad.code_t =  code_hasab.code_t AND            sanad.code_m =  code_hasab.code_m AND  sanad.code_k =  code_hasab.code_k AND  sanad.code_g =  code_hasab.code_g AND  sanad.salmali =  code_hasab.salmali LEFT OUTER JOIN                 tafsili_hasab ON  sanad.code_dy =  tafsili_hasab.code_dy AND  sanad.code_da =  tafsili_hasab.code_da AND  sanad.code_b =  tafsili_hasab.code_b AND            sanad.code_sh =  tafsili_hasab.code_sh AND  sanad.code_a =  tafsili_hasab.code_a AND  sanad.salmali =  tafsili_hasab.salmali AND  sanad.code_g =  tafsili_hasab.code_g AND    sanad.code_k =  tafsili_hasab.code_k AND  sanad.code_m =  tafsili_hasab.code_m AND  sanad.code_t =  tafsili_hasab.code_t", ClsFunction.DataType.DataTable)

        ' Etebar_sabt lists sanad2 lines whose account appears in Hesabetebar. Noe is 0 for a line
        ' with mab_bad > 0 and 1 otherwise, where the sanad view numbers the same split 1 and 2.
        str_qry = " CREATE VIEW [dbo].[Etebar_sabt] "
        str_qry += "  AS "
        str_qry += "  SELECT        CASE WHEN dbo.sanad2.mab_bad > 0 THEN 0 ELSE 1 END AS Noe, dbo.sanad2.salmali, dbo.sanad2.code_s, dbo.sanad2.r, dbo.sanad2.code_h, dbo.sanad2.sharh_articl, dbo.sanad2.mab_bad, dbo.sanad2.mab_bas, "
        str_qry += "                         dbo.sanad2.sh_atf, dbo.sanad2.noe_atf, dbo.sanad2.code_g, dbo.sanad2.code_k, dbo.sanad2.code_m, dbo.sanad2.code_t, dbo.sanad2.code_t2, dbo.sanad2.code_a, dbo.sanad2.code_sh, dbo.sanad2.code_b, "
        str_qry += "                         dbo.sanad2.code_da, dbo.sanad2.code_dy, dbo.sanad2.CodeSEtebar, dbo.Hesabetebar.g_m, dbo.Hesabetebar.k_m, dbo.Hesabetebar.m_m, dbo.Hesabetebar.t_m, dbo.Hesabetebar.t2_m, dbo.Hesabetebar.code_h_m, "
        str_qry += "                        dbo.Hesabetebar.taraf, dbo.Hesabetebar.form"
        str_qry += "  FROM            dbo.sanad2 INNER JOIN"
        str_qry += "                        dbo.Hesabetebar ON dbo.sanad2.salmali = dbo.Hesabetebar.salmali AND dbo.sanad2.code_g = dbo.Hesabetebar.g AND dbo.sanad2.code_k = dbo.Hesabetebar.k AND dbo.sanad2.code_m = dbo.Hesabetebar.m AND "
        str_qry += "                       dbo.sanad2.code_t = dbo.Hesabetebar.t AND dbo.sanad2.code_t2 = dbo.Hesabetebar.t2 AND dbo.sanad2.code_a = dbo.Hesabetebar.code_a AND dbo.sanad2.code_sh = dbo.Hesabetebar.code_sh AND "
        str_qry += "                      dbo.sanad2.code_b = dbo.Hesabetebar.code_b AND dbo.sanad2.code_da = dbo.Hesabetebar.code_da AND dbo.sanad2.code_dy = dbo.Hesabetebar.code_dy"
        ' AND binds tighter than OR, so the three branches reduce to form equal to 1, 2 or 3 with
        ' CodeSEtebar not equal to 1. A row with form 4 is left out, as is any line whose
        ' CodeSEtebar is 1.
        str_qry += "  WHERE        (dbo.Hesabetebar.form = 1) AND (dbo.sanad2.CodeSEtebar <> 1) OR"
        str_qry += "                      (dbo.Hesabetebar.form = 2) AND (dbo.sanad2.CodeSEtebar <> 1) OR"
        str_qry += "                   (dbo.Hesabetebar.form = 3) AND (dbo.sanad2.CodeSEtebar <> 1)"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        str_qry = " ALTER VIEW [dbo].[Etebar_sabt]"
        str_qry += "AS"
        str_qry += "SELECT        CASE WHEN dbo.sanad2.mab_bad > 0 THEN 0 ELSE 1 END AS Noe, dbo.sanad2.salmali, dbo.sanad2.code_s, dbo.sanad2.r, dbo.sanad2.code_h, dbo.sanad2.sharh_articl, dbo.sanad2.mab_bad, dbo.sanad2.mab_bas, "
        str_qry += "             dbo.sanad2.sh_atf, dbo.sanad2.noe_atf, dbo.sanad2.code_g, dbo.sanad2.code_k, dbo.sanad2.code_m, dbo.sanad2.code_t, dbo.sanad2.code_t2, dbo.sanad2.code_a, dbo.sanad2.code_sh, dbo.sanad2.code_b, "
        str_qry += "             dbo.sanad2.code_da, dbo.sanad2.code_dy, dbo.sanad2.CodeSEtebar, dbo.Etebarat_hesab.g_m, dbo.Etebarat_hesab.k_m, dbo.Etebarat_hesab.m_m, dbo.Etebarat_hesab.t_m, dbo.Etebarat_hesab.t2_m, '' AS Expr1, "
        str_qry += "             dbo.Etebarat_hesab.taraf, dbo.Etebarat_hesab.form"
        str_qry += "FROM            dbo.sanad2 INNER JOIN"
        str_qry += "             dbo.Etebarat_hesab ON dbo.sanad2.salmali = dbo.Etebarat_hesab.salmali AND dbo.sanad2.code_g = dbo.Etebarat_hesab.g AND dbo.sanad2.code_k = dbo.Etebarat_hesab.k AND "
        str_qry += "         dbo.sanad2.code_m = dbo.Etebarat_hesab.m AND dbo.sanad2.code_t = dbo.Etebarat_hesab.t AND dbo.sanad2.code_t2 = dbo.Etebarat_hesab.t2 AND dbo.sanad2.code_a = dbo.Etebarat_hesab.code_a AND "
        str_qry += "          dbo.sanad2.code_sh = dbo.Etebarat_hesab.code_sh AND dbo.sanad2.code_b = dbo.Etebarat_hesab.code_b AND dbo.sanad2.code_da = dbo.Etebarat_hesab.code_da AND "
        str_qry += "          dbo.sanad2.code_dy = dbo.Etebarat_hesab.code_dy"
        str_qry += "WHERE        (dbo.sanad2.CodeSEtebar <> 1) AND (dbo.Etebarat_hesab.form = 1) OR"
        str_qry += "            (dbo.sanad2.CodeSEtebar <> 1) AND (dbo.Etebarat_hesab.form = 2) OR"
        str_qry += "      (dbo.sanad2.CodeSEtebar <> 1) AND (dbo.Etebarat_hesab.form = 3)"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' budje_pishnahadi_hazinejari gains two whole-number amounts, Mab1 and Mab2, reading 0 in
        ' existing rows.
        objDbfunctions.FunQry(" ALTER  TABLE  budje_pishnahadi_hazinejari  ADD   Mab1    numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  budje_pishnahadi_hazinejari  ADD   Mab2    numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' Each of the three p_ep_hasab tables (mazaya, kosorat, taahodat) gains codem1, codem2 and
        ' codem3, all 0 for rows already present.
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_mazaya  ADD   codem1  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_mazaya  ADD   codem2  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_mazaya  ADD   codem3  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_kosorat  ADD   codem1  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_kosorat  ADD   codem2  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_kosorat  ADD   codem3  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_taahodat  ADD   codem1  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_taahodat  ADD   codem2  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_ep_hasab_taahodat  ADD   codem3  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' AdamJarime is a bit defaulting to 0, so existing ertabat_zirgroh_vabaste rows read
        ' false.
        objDbfunctions.FunQry(" ALTER  TABLE  ertabat_zirgroh_vabaste  ADD   AdamJarime  bit   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' daramadIR and daramadIRSabt share their first seventeen columns; the Sabt table adds
        ' code_dy, salmali and code_s before IdUser. Neither table has a key, and every column is
        ' nullable, so a row can be inserted with any subset of fields.
        objDbfunctions.FunQry("CREATE TABLE [dbo].[daramadIR]([IDNo] [float] NULL,[EDate] [datetime] NULL,[HNo] [float] NULL,[HName] [nvarchar](255) NULL,[Type] [float] NULL,[Amount] [float] NULL,[DType] [float] NULL,[DDate] [datetime] NULL,[DNo] [float] NULL,	[RCode] [float] NULL,	[Revenue_Name] [nvarchar](50) NULL,[ANo] [nvarchar](255) NULL,	[Bank_name] [nvarchar](50) NULL,[Total] [float] NULL,[Descrip] [nvarchar](500) NULL,[RV0510] [nvarchar](255) NULL,[RV0511] [nvarchar](255) NULL,[IdUser] [int] NULL) ON [PRIMARY]", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry("CREATE TABLE [dbo].[daramadIRSabt]([IDNo] [float] NULL,[EDate] [datetime] NULL,[HNo] [float] NULL,[HName] [nvarchar](255) NULL,[Type] [float] NULL,[Amount] [float] NULL,[DType] [float] NULL,[DDate] [datetime] NULL,[DNo] [float] NULL,	[RCode] [float] NULL,	[Revenue_Name] [nvarchar](50) NULL,[ANo] [nvarchar](255) NULL,	[Bank_name] [nvarchar](50) NULL,[Total] [float] NULL,[Descrip] [nvarchar](500) NULL,[RV0510] [nvarchar](255) NULL,[RV0511] [nvarchar](255) NULL ,[code_dy] [nvarchar](10) NULL,[salmali] [int] NULL ,[code_s] [int]  NULL,[IdUser] [int] NULL) ON [PRIMARY]", ClsFunction.DataType.DataTable)

        ' NoeA is added to both tables with default 2, so rows that existed before read 2 rather
        ' than 0.
        objDbfunctions.FunQry(" ALTER  TABLE  daramadIR  ADD   NoeA    int   NOT NULL DEFAULT(2) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  daramadIRSabt  ADD   NoeA    int   NOT NULL DEFAULT(2) ", ClsFunction.DataType.DataTable)

        ' p_ep_hasab_taahodat is keyed on code_p, name_taahodat and the five region codes, so one
        ' code_p can hold several rows only under different names. The account columns are
        ' nullable, and code_t2hp, code_V1hp and code_V2hp default to 0.
        objDbfunctions.FunQry("CREATE TABLE [dbo].[p_ep_hasab_taahodat]([code_p] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL,[name_taahodat] [nvarchar] (150) COLLATE Arabic_CI_AS NOT NULL,[code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_a] DEFAULT ((0)),[code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_sh] DEFAULT ((0)),[code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_b] DEFAULT ((0)),[code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_da] DEFAULT ((0)),[code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_dy] DEFAULT ((0)),[code_ghp] [int] NULL,[code_khp] [int] NULL,[code_mhp] [int] NULL,[code_thp] [int] NULL,[code_t2hp] [int] NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_t2hp] DEFAULT ((0)),[code_V1hp] [int] NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_V1hp] DEFAULT ((0)),[code_V2hp] [int] NULL CONSTRAINT [DF_p_ep_hasab_taahodat_code_V2hp] DEFAULT ((0)))ALTER TABLE [dbo].[p_ep_hasab_taahodat] ADD CONSTRAINT [PK_p_ep_hasab_taahodat] PRIMARY KEY CLUSTERED  ([code_p], [name_taahodat], [code_a], [code_sh], [code_b], [code_da], [code_dy])", ClsFunction.DataType.DataTable)

        ' AzHesabShaks is a bit defaulting to 0, so every existing p_av_moarefi_taahodat row reads
        ' false.
        objDbfunctions.FunQry(" ALTER TABLE p_av_moarefi_taahodat  ADD   AzHesabShaks   bit   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' monbaile holds up to 11 characters and starts as '' for existing p_etlate_persnel rows.
        objDbfunctions.FunQry("ALTER TABLE [dbo].[p_etlate_persnel] ADD [monbaile] [nvarchar] (11) NOT NULL  DEFAULT ((''))", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE samat  ADD   SabtDaramadRizIransystem   bit   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' User keys are widened to numeric(18,0). SQL Server will not change the type of a column
        ' that belongs to a primary key, so each key constraint is dropped before its ALTER
        ' COLUMN. All of these go through FunQry_Sys.
        objDbfunctions.FunQry_Sys(" ALTER TABLE User_Sys DROP CONSTRAINT [PK_User] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE User_Sys  ALTER COLUMN   code  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE User_set DROP CONSTRAINT [PK_User_set] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE User_set  ALTER COLUMN   code  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE UserD DROP CONSTRAINT [PK_UserD_1] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE UserD  ALTER COLUMN   Id  numeric(18, 0)  NOT NULL ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_dabirkhane DROP CONSTRAINT [PK_vorod_dabirkhane] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_dabirkhane  ALTER COLUMN   code  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE Vorod_dehyari DROP CONSTRAINT [PK_Vorod_dehyari] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE Vorod_dehyari  ALTER COLUMN   code  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE Vorod_mali DROP CONSTRAINT [PK_Vorod_mali] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE Vorod_mali  ALTER COLUMN   code  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_payroll DROP CONSTRAINT [PK_vorod_payroll] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_payroll  ALTER COLUMN   code  numeric(18, 0)  NOT NULL ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_payroll DROP CONSTRAINT [PK_vorod_payroll] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_payroll  ALTER COLUMN   code  numeric(18, 0) NOT NULL  ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_tajmi DROP CONSTRAINT [PK_vorod_tajmi] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE vorod_tajmi  ALTER COLUMN   code  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)

        ' VorodAll's key is dropped so IdKarbar can be widened; the key is re-created just after,
        ' over the widened column.
        objDbfunctions.FunQry_Sys(" ALTER TABLE VorodAll DROP CONSTRAINT [PK_VorodAll] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE VorodAll  ALTER COLUMN   IdKarbar  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        ' PK_User, PK_VorodAll and PK_UserD_1 are re-created on the widened columns. VorodAll's
        ' key spans IdKarbar with Sys, Menu, ZirMenu and Noe, and UserD's spans Id with the five
        ' region codes.
        objDbfunctions.FunQry_Sys(" ALTER TABLE User_Sys  ADD CONSTRAINT PK_User PRIMARY KEY (code)", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE VorodAll  ADD CONSTRAINT PK_VorodAll PRIMARY KEY (IdKarbar,Sys,Menu,ZirMenu,Noe)", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry_Sys(" ALTER TABLE UserD  ADD CONSTRAINT PK_UserD_1 PRIMARY KEY (Id, code_a, code_sh, code_b, code_da, code_dy)", ClsFunction.DataType.DataTable)

        ' The code_karbar columns of the d_namesadre and d_namevarde tables get the same
        ' numeric(18,0) width, through FunQry this time.
        objDbfunctions.FunQry(" ALTER TABLE d_namesadre  ALTER COLUMN   code_karbar  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE d_namesadre_d  ALTER COLUMN   code_karbar  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE d_namevarde  ALTER COLUMN   code_karbar  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE d_namevarde_d  ALTER COLUMN   code_karbar  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)
        ' DF_d_olgo_name_code_kabar is dropped first, because SQL Server refuses ALTER COLUMN on a
        ' column a default constraint depends on. After this step the column has no default in the
        ' shown statements.
        objDbfunctions.FunQry(" ALTER TABLE d_olgo_name DROP CONSTRAINT [DF_d_olgo_name_code_kabar] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE d_olgo_name  ALTER COLUMN   code_kabar  numeric(18, 0)  NOT NULL  ", ClsFunction.DataType.DataTable)

        ' p_poste_sazemani.code is added before p_poste_sazemani_show below, which selects it.
        objDbfunctions.FunQry(" ALTER TABLE p_poste_sazemani add   code  [nvarchar](50)    NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)

        ' ShMelli is added nullable with no default, so existing sanad2 lines hold NULL.
        ' moshakashat_chek_k, redefined next, selects it along with the other check fields.
        objDbfunctions.FunQry("  ALTER TABLE [dbo].[sanad2] ADD [ShMelli]  nvarchar(50)  ", ClsFunction.DataType.DataTable)
        ' The view pairs each sanad2 line with a hasab_kol account through the d-suffixed columns
        ' code_gd to code_td and code_t2d, using an INNER JOIN, so lines without such an account
        ' are not listed. The subgroup name comes from zirgroh_vabaste via code_goroh_d and
        ' code_zirgoroh_d.
        objDbfunctions.FunQry("   ALTER VIEW [dbo].[moshakashat_chek_k] AS SELECT        sanad2.code_gd, sanad2.code_kd, sanad2.code_md, sanad2.code_td, sanad2.code_hd, hasab_kol.name_h, sanad2.dae_ch, sanad2.mab_bas, sanad2.vagh, sanad2.code_g,     sanad2.code_k, sanad2.code_m, sanad2.code_t, sanad2.code_s, sanad2.r, sanad2.salmali, sanad2.code_a, sanad2.code_sh, sanad2.code_b, sanad2.code_da,    sanad2.code_dy, sanad2.code_t2d, sanad2.code_t2, sanad2.code_goroh, sanad2.code_zirgoroh, zirgroh_vabaste.name_m, sanad2.code_goroh_d, sanad2.code_zirgoroh_d,     sanad2.Telephone, sanad2.Adres, sanad2.shomare, sanad2.ShomareSheba, sanad2.Nazadebank, sanad2.ShMelli FROM            sanad2 INNER JOIN   hasab_kol ON sanad2.salmali = hasab_kol.salmali AND sanad2.code_gd = hasab_kol.code_g AND sanad2.code_kd = hasab_kol.code_k AND sanad2.code_md = hasab_kol.code_m AND     sanad2.code_td = hasab_kol.code_t AND sanad2.code_a = hasab_kol.code_a AND sanad2.code_sh = hasab_kol.code_sh AND sanad2.code_b = hasab_kol.code_b AND    sanad2.code_da = hasab_kol.code_da AND sanad2.code_dy = hasab_kol.code_dy AND sanad2.code_t2d = hasab_kol.code_t2 LEFT OUTER JOIN  zirgroh_vabaste ON sanad2.code_zirgoroh_d = zirgroh_vabaste.code_m AND sanad2.code_goroh_d = zirgroh_vabaste.code_groh AND sanad2.code_dy = zirgroh_vabaste.code_dy AND      sanad2.code_da = zirgroh_vabaste.code_da AND sanad2.code_b = zirgroh_vabaste.code_b AND sanad2.code_sh = zirgroh_vabaste.code_sh AND    sanad2.code_a = zirgroh_vabaste.code_a AND sanad2.salmali = zirgroh_vabaste.salmali", ClsFunction.DataType.DataTable)
        ' moshakhasat_chek gains two numeric(18,2) amounts, v_shmali and h_shmali, both 0 in
        ' existing rows.
        objDbfunctions.FunQry("  ALTER TABLE [dbo].[moshakhasat_chek] ADD [v_shmali]  numeric(18, 2)   NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("  ALTER TABLE [dbo].[moshakhasat_chek] ADD [h_shmali]   numeric(18, 2)   NOT NULL DEFAULT(0)   ", ClsFunction.DataType.DataTable)

        ' sanavatsal, sanavatmah and sanavatroz are two-character text fields defaulting to ''.
        ' Tabage follows the same pattern, while ChEstekhdamDaem is a nullable bit without a
        ' default, so existing rows hold NULL in it.
        objDbfunctions.FunQry(" ALTER TABLE  p_Ev_Ahkam_Moshakhasat add   sanavatsal  [nvarchar](2)    NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE  p_Ev_Ahkam_Moshakhasat add   sanavatmah  [nvarchar](2)    NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE  p_Ev_Ahkam_Moshakhasat add   sanavatroz  [nvarchar](2)    NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE  p_Ev_Ahkam_Moshakhasat add   Tabage  [nvarchar](2)    NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE  p_Ev_Ahkam_Moshakhasat add   ChEstekhdamDaem  bit     ", ClsFunction.DataType.DataTable)
        ' The redefined view adds the new columns plus Troz and tahol. p_Ev_Ahkam_Moshakhasat is
        ' preserved, and every lookup is a LEFT JOIN. Inside the post lookup, though,
        ' p_vahed_sazemani is INNER JOINed to p_poste_sazemani, so a post without its unit yields
        ' NULL for both. name_k joins name_p, a space and family_p, and is NULL if either part is.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[p_Ev_Ahkam_Moshakhasat_show] AS SELECT      p_Ev_Ahkam_Moshakhasat.code_p, dbo.p_Ev_Ahkam_Moshakhasat.sh_hokm, dbo.p_Ev_Ahkam_Moshakhasat.code_shogle, dbo.p_Ev_Ahkam_Moshakhasat.date_sodor, dbo.p_Ev_Ahkam_Moshakhasat.name_hokm,     p_Ev_Ahkam_Moshakhasat.code_estakhdam, dbo.p_Ev_Ahkam_Moshakhasat.code_post, dbo.p_Ev_Ahkam_Moshakhasat.code_mahal_khadmat, dbo.p_Ev_Ahkam_Moshakhasat.code_markaz_hazine,    p_Ev_Ahkam_Moshakhasat.date_estakhdam, dbo.p_Ev_Ahkam_Moshakhasat.noe_khadmat, dbo.p_Ev_Ahkam_Moshakhasat.date_ejra, dbo.p_Ev_Ahkam_Moshakhasat.date_atabar, dbo.p_Ev_Ahkam_Moshakhasat.sharh,     p_Ev_Ahkam_Moshakhasat.flag, dbo.p_Ev_Ahkam_Moshakhasat.sabt, dbo.p_estekhdam.noe_estekhdam, dbo.p_estekhdam.code_estekhdam, dbo.p_poste_sazemani.name_post, dbo.p_Ev_Ahkam_Moshakhasat.olaviat,     p_vahed_sazemani.nod_name AS name_vahed, dbo.p_shogl.name_shogl, dbo.p_mahal.name_mahal, dbo.p_Ev_Anvae_Hokm.noe AS noe_hokm, dbo.p_Ev_Anvae_Hokm.zaman, dbo.p_Ev_Anvae_Hokm.vaziat,    p_etlate_persnel.name_p, dbo.p_etlate_persnel.family_p, dbo.p_etlate_persnel.name_p + N' ' + dbo.p_etlate_persnel.family_p AS name_k, dbo.p_Ev_Ahkam_Moshakhasat.code_a, dbo.p_Ev_Ahkam_Moshakhasat.code_sh,   p_Ev_Ahkam_Moshakhasat.code_b, dbo.p_Ev_Ahkam_Moshakhasat.code_da, dbo.p_Ev_Ahkam_Moshakhasat.code_dy, dbo.p_Ev_Ahkam_Moshakhasat.NoeKar, dbo.p_Ev_Ahkam_Moshakhasat.Sabege,   p_Ev_Ahkam_Moshakhasat.Shagel, dbo.p_Ev_Ahkam_Moshakhasat.SabegeDehtar,dbo.p_Ev_Ahkam_Moshakhasat.Shagelkh, dbo.p_Ev_Ahkam_Moshakhasat.TedadDeh, dbo.p_Ev_Ahkam_Moshakhasat.NoeEsar, dbo.p_Ev_Ahkam_Moshakhasat.DarsadJanbazi, dbo.p_Ev_Ahkam_Moshakhasat.sanavatsal , dbo.p_Ev_Ahkam_Moshakhasat.sanavatmah, dbo.p_Ev_Ahkam_Moshakhasat.sanavatroz ,dbo.p_Ev_Ahkam_Moshakhasat.Tabage,dbo.p_Ev_Ahkam_Moshakhasat.ChEstekhdamDaem,dbo.p_Ev_Ahkam_Moshakhasat.Troz, dbo.p_etlate_persnel.tahol  FROM          p_mahal RIGHT OUTER JOIN       p_Ev_Ahkam_Moshakhasat ON dbo.p_mahal.code_dy = dbo.p_Ev_Ahkam_Moshakhasat.code_dy AND dbo.p_mahal.code_da = dbo.p_Ev_Ahkam_Moshakhasat.code_da AND     p_mahal.code_b = dbo.p_Ev_Ahkam_Moshakhasat.code_b AND dbo.p_mahal.code_sh = dbo.p_Ev_Ahkam_Moshakhasat.code_sh AND dbo.p_mahal.code_a = dbo.p_Ev_Ahkam_Moshakhasat.code_a AND       p_mahal.code_mahal = dbo.p_Ev_Ahkam_Moshakhasat.code_mahal_khadmat LEFT OUTER JOIN      p_Ev_Anvae_Hokm ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_Ev_Anvae_Hokm.code_dy AND dbo.p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_Ev_Anvae_Hokm.code_da AND       p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_Ev_Anvae_Hokm.code_b AND dbo.p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_Ev_Anvae_Hokm.code_sh AND       p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_Ev_Anvae_Hokm.code_a AND dbo.p_Ev_Ahkam_Moshakhasat.name_hokm = dbo.p_Ev_Anvae_Hokm.anvan LEFT OUTER JOIN      p_etlate_persnel ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_etlate_persnel.code_dy AND dbo.p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_etlate_persnel.code_da AND       p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_etlate_persnel.code_b AND dbo.p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_etlate_persnel.code_sh AND       p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_etlate_persnel.code_a AND dbo.p_Ev_Ahkam_Moshakhasat.code_p = dbo.p_etlate_persnel.code_p LEFT OUTER JOIN    p_estekhdam ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_estekhdam.code_dy AND dbo.p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_estekhdam.code_da AND    p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_estekhdam.code_b AND dbo.p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_estekhdam.code_sh AND dbo.p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_estekhdam.code_a AND     p_Ev_Ahkam_Moshakhasat.code_estakhdam = dbo.p_estekhdam.code_estekhdam LEFT OUTER JOIN        p_vahed_sazemani INNER JOIN       p_poste_sazemani ON dbo.p_vahed_sazemani.id = dbo.p_poste_sazemani.id_vahed AND dbo.p_vahed_sazemani.code_a = dbo.p_poste_sazemani.code_a AND      p_vahed_sazemani.code_sh = dbo.p_poste_sazemani.code_sh AND dbo.p_vahed_sazemani.code_b = dbo.p_poste_sazemani.code_b AND dbo.p_vahed_sazemani.code_da = dbo.p_poste_sazemani.code_da AND      p_vahed_sazemani.code_dy = dbo.p_poste_sazemani.code_dy ON dbo.p_Ev_Ahkam_Moshakhasat.code_dy = dbo.p_poste_sazemani.code_dy AND       p_Ev_Ahkam_Moshakhasat.code_da = dbo.p_poste_sazemani.code_da AND dbo.p_Ev_Ahkam_Moshakhasat.code_b = dbo.p_poste_sazemani.code_b AND       p_Ev_Ahkam_Moshakhasat.code_sh = dbo.p_poste_sazemani.code_sh AND dbo.p_Ev_Ahkam_Moshakhasat.code_a = dbo.p_poste_sazemani.code_a AND     p_Ev_Ahkam_Moshakhasat.code_post = dbo.p_poste_sazemani.id LEFT OUTER JOIN     p_shogl ON dbo.p_Ev_Ahkam_Moshakhasat.code_shogle = dbo.p_shogl.code_shogl", ClsFunction.DataType.DataTable)

        ' Gharadad holds one row per Id within a year and region. Beyond the key, inserts must
        ' supply Data_tahvileM, the five account codes and code_zirgroh, which are NOT NULL
        ' without defaults; code_groh defaults to 0.
        str_qry = " CREATE TABLE [dbo].[Gharadad]"
        str_qry += " ("
        str_qry += " [salmali] [int] NOT NULL,"
        str_qry += " [Id] [int] NOT NULL,"
        str_qry += " [shomareh_G] [nvarchar] (50) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [mozo_G] [nvarchar] (300) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [Name_P] [nvarchar] (250) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_hP] [nvarchar] (50) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [Data_A] [char] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [Data_sh] [char] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [Data_P] [char] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [mab_aval] [numeric] (18, 0) NULL,"
        str_qry += " [mab_too] [numeric] (18, 0) NULL,"
        str_qry += " [mab_N] [numeric] (18, 0) NULL,"
        str_qry += " [Data_tahvileM] [char] (10) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [Data_tahvileD] [char] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [takhir_M] [nchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [takhir_NM] [nchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [Mtazmin_P] [numeric] (18, 0) NULL,"
        str_qry += " [Mtazmin_T] [numeric] (18, 0) NULL,"
        str_qry += " [Ttazmin_P] [nchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [Ttazmin_T] [nchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [karshenas] [nvarchar] (300) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_a] DEFAULT ((0)),"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_sh] DEFAULT ((0)),"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_b] DEFAULT ((0)),"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_da] DEFAULT ((0)),"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_code_dy] DEFAULT ((0)),"
        str_qry += " [code_g] [int] NOT NULL,"
        str_qry += " [code_k] [int] NOT NULL,"
        str_qry += " [code_m] [int] NOT NULL,"
        str_qry += " [code_t] [int] NOT NULL,"
        str_qry += " [code_t2] [int] NOT NULL,"
        str_qry += " [code_groh] [int] NOT NULL CONSTRAINT [DF_Gharadad_code_groh] DEFAULT ((0)),"
        str_qry += " [code_zirgroh] [int] NOT NULL,"
        str_qry += " [sabt] [bit] NULL,"
        str_qry += " [jari_pemankar] [nvarchar] (50) COLLATE Arabic_CI_AS NULL"
        str_qry += " )"
        str_qry += " ALTER TABLE [dbo].[Gharadad] ADD CONSTRAINT [PK_Gharadad] PRIMARY KEY CLUSTERED  ([salmali], [Id], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' Gharadad_sorat rows extend the Gharadad key with r. Among the amounts, only zararzeyan
        ' is NOT NULL, and it has no default, so every insert must supply it.
        str_qry = " CREATE TABLE [dbo].[Gharadad_sorat]"
        str_qry += " ("
        str_qry += " [salmali] [int] NOT NULL,"
        str_qry += " [id] [int] NOT NULL,"
        str_qry += " [r] [int] NOT NULL,"
        str_qry += " [sanad] [nchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [date_sanad] [nchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [mab_sorat] [decimal] (18, 0) NULL,"
        str_qry += " [tadil] [decimal] (18, 0) NULL,"
        str_qry += " [zararzeyan] [decimal] (18, 0) NOT NULL,"
        str_qry += " [pishpardakht] [decimal] (18, 0) NULL,"
        str_qry += " [alalhesab] [decimal] (18, 0) NULL,"
        str_qry += " [maliat] [decimal] (18, 0) NULL,"
        str_qry += " [mafasa] [decimal] (18, 0) NULL,"
        str_qry += " [bimeh] [decimal] (18, 0) NULL,"
        str_qry += " [hosneanjam] [decimal] (18, 0) NULL,"
        str_qry += " [arzeshafzodeh] [decimal] (18, 0) NULL,"
        str_qry += " [kosorat] [decimal] (18, 0) NULL,"
        str_qry += " [hesabpardakhti] [decimal] (18, 0) NULL,"
        str_qry += " [mab_khales] [decimal] (18, 0) NULL,"
        str_qry += " [sharh] [nvarchar] (500) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_a] DEFAULT ((0)),"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_sh] DEFAULT ((0)),"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_b] DEFAULT ((0)),"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_da] DEFAULT ((0)),"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_Gharadad_sorat_code_dy] DEFAULT ((0)),"
        str_qry += " [sabt] [bit] NULL"
        str_qry += " )"
        str_qry += " ALTER TABLE [dbo].[Gharadad_sorat] ADD CONSTRAINT [PK_Gharadad_sorat] PRIMARY KEY CLUSTERED  ([salmali], [id], [r], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' garardad uses an INNER JOIN, so a Gharadad row with no Gharadad_sorat rows is absent
        ' from it. A contract with three rows appears three times, with its header fields repeated
        ' on each.
        str_qry = " CREATE VIEW [dbo].[garardad]"
        str_qry += " AS"
        str_qry += " SELECT dbo.Gharadad.salmali, dbo.Gharadad.Id, dbo.Gharadad.shomareh_G, dbo.Gharadad.mozo_G, dbo.Gharadad.Name_P, dbo.Gharadad.code_hP, dbo.Gharadad.Data_A, dbo.Gharadad.Data_sh, dbo.Gharadad.Data_P, "
        str_qry += "                 dbo.Gharadad.mab_aval, dbo.Gharadad.mab_too, dbo.Gharadad.mab_N, dbo.Gharadad.Data_tahvileM, dbo.Gharadad.Data_tahvileD, dbo.Gharadad.takhir_M, dbo.Gharadad.takhir_NM, dbo.Gharadad.Mtazmin_P, "
        str_qry += "               dbo.Gharadad.Mtazmin_T, dbo.Gharadad.Ttazmin_P, dbo.Gharadad.Ttazmin_T, dbo.Gharadad.karshenas, dbo.Gharadad.jari_pemankar, dbo.Gharadad_sorat.r, dbo.Gharadad_sorat.sanad, dbo.Gharadad_sorat.date_sanad, "
        str_qry += "              dbo.Gharadad_sorat.mab_sorat, dbo.Gharadad_sorat.tadil, dbo.Gharadad_sorat.zararzeyan, dbo.Gharadad_sorat.pishpardakht, dbo.Gharadad_sorat.alalhesab, dbo.Gharadad_sorat.maliat, dbo.Gharadad_sorat.mafasa, "
        str_qry += "              dbo.Gharadad_sorat.bimeh, dbo.Gharadad_sorat.hosneanjam, dbo.Gharadad_sorat.arzeshafzodeh, dbo.Gharadad_sorat.kosorat, dbo.Gharadad_sorat.hesabpardakhti, dbo.Gharadad_sorat.mab_khales, dbo.Gharadad_sorat.sharh, "
        str_qry += "               dbo.Gharadad_sorat.code_a, dbo.Gharadad_sorat.code_sh, dbo.Gharadad_sorat.code_b, dbo.Gharadad_sorat.code_da, dbo.Gharadad_sorat.code_dy"
        str_qry += " FROM     dbo.Gharadad INNER JOIN"
        str_qry += "               dbo.Gharadad_sorat ON dbo.Gharadad.salmali = dbo.Gharadad_sorat.salmali AND dbo.Gharadad.Id = dbo.Gharadad_sorat.id AND dbo.Gharadad.code_a = dbo.Gharadad_sorat.code_a AND "
        str_qry += "          dbo.Gharadad.code_sh = dbo.Gharadad_sorat.code_sh AND dbo.Gharadad.code_b = dbo.Gharadad_sorat.code_b AND dbo.Gharadad.code_da = dbo.Gharadad_sorat.code_da AND dbo.Gharadad.code_dy = dbo.Gharadad_sorat.code_dy"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' A post whose id_vahed finds no p_vahed_sazemani row stays in this view with NULL
        ' name_vahed.
        str_qry = " ALTER VIEW [dbo].[p_poste_sazemani_show]"
        str_qry += " AS"
        str_qry += " SELECT        dbo.p_poste_sazemani.code_post, dbo.p_poste_sazemani.id, dbo.p_poste_sazemani.parentId, dbo.p_poste_sazemani.sath, dbo.p_poste_sazemani.name_post, dbo.p_poste_sazemani.id_vahed, "
        str_qry += "                         dbo.p_vahed_sazemani.nod_name AS name_vahed, dbo.p_poste_sazemani.sharh, dbo.p_poste_sazemani.code_a, dbo.p_poste_sazemani.code_sh, dbo.p_poste_sazemani.code_b, "
        str_qry += "                          dbo.p_poste_sazemani.code_da, dbo.p_poste_sazemani.code_dy, dbo.p_poste_sazemani.code "
        str_qry += " FROM            dbo.p_poste_sazemani LEFT OUTER JOIN"
        str_qry += "                         dbo.p_vahed_sazemani ON dbo.p_poste_sazemani.code_dy = dbo.p_vahed_sazemani.code_dy AND dbo.p_poste_sazemani.code_da = dbo.p_vahed_sazemani.code_da AND "
        str_qry += "                         dbo.p_poste_sazemani.code_b = dbo.p_vahed_sazemani.code_b AND dbo.p_poste_sazemani.code_sh = dbo.p_vahed_sazemani.code_sh AND "
        str_qry += "                        dbo.p_poste_sazemani.code_a = dbo.p_vahed_sazemani.code_a AND dbo.p_poste_sazemani.id_vahed = dbo.p_vahed_sazemani.id"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' sanad1.sharh is widened to 500 characters, matching the darkhast and Takhsis sharh
        ' columns below. SabtKonandeh and Creator start as '' for existing headers.
        objDbfunctions.FunQry(" ALTER TABLE sanad1  ALTER COLUMN   sharh  [nvarchar](500) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE sanad1  ADD SabtKonandeh  [nvarchar](50)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE sanad1  ADD Creator  [nvarchar](50)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)


        ' darkhast1 and Takhsis1 share the header shape keyed on salmali, code_d and region, while
        ' darkhast2 and Takhsis2 add r to that key for their lines. Takhsis1 also carries Mah,
        ' whose default of 0 is attached by a separate ALTER in the same batch.
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[darkhast1](	[salmali] [int] NOT NULL,	[code_d] [int] NOT NULL,	[date] [nchar](10) NULL,	[sharh] [nvarchar](500) NULL,	[sanad] [nchar](10) NULL,	[falag] [nchar](10) NULL,	[code_a] [char](10) NOT NULL,	[code_sh] [char](10) NOT NULL,	[code_b] [char](10) NOT NULL,	[code_da] [char](10) NOT NULL,	[code_dy] [char](10) NOT NULL,CONSTRAINT [PK_darkhast1] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_d] ASC,	[code_a] ASC,	[code_sh] ASC,	[code_b] ASC,	[code_da] ASC,	[code_dy] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[darkhast2]([salmali] [int] NOT NULL,[code_d] [int] NOT NULL,[r] [int] NOT NULL,[code_h] [char] (20) COLLATE Arabic_CI_AS NULL CONSTRAINT [DF_darkhast2_code_h] DEFAULT (''),[code_g] [int] NULL CONSTRAINT [DF_darkhast2_code_g] DEFAULT ((0)),[code_k] [int] NULL CONSTRAINT [DF_darkhast2_code_k] DEFAULT ((0)),[code_m] [int] NULL CONSTRAINT [DF_darkhast2_code_m] DEFAULT ((0)),[code_t] [int] NULL CONSTRAINT [DF_darkhast2_code_t] DEFAULT ((0)),[code_mh] [int] NULL CONSTRAINT [DF_darkhast2_code_mh] DEFAULT ((0)),[mab] [numeric] (21, 0) NULL CONSTRAINT [DF_darkhast2_mab] DEFAULT ((0)),[code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL,[code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL,[code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL,[code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL,[code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL,[code_t2] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_t2] DEFAULT ((0)),[code_goroh] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_goroh] DEFAULT ((0)),[code_zirgoroh] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_zirgoroh] DEFAULT ((0)),[code_m1] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_m1] DEFAULT ((0)),[code_m2] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_m2] DEFAULT ((0)),[code_m3] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_m3] DEFAULT ((0)),[code_gb] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_gb] DEFAULT ((0)),[code_kb] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_kb] DEFAULT ((0)),[code_mb] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_mb] DEFAULT ((0)),[code_tb] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_tb] DEFAULT ((0)),[code_t2b] [int] NOT NULL CONSTRAINT [DF_darkhast2_code_t21] DEFAULT ((0)),[Noe] [nvarchar] (50) COLLATE Arabic_CI_AS NOT NULL)ALTER TABLE [dbo].[darkhast2] ADD CONSTRAINT [PK_darkhast2] PRIMARY KEY CLUSTERED  ([salmali], [code_d], [r], [code_a], [code_sh], [code_b], [code_da], [code_dy]) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[Takhsis1](	[salmali] [int] NOT NULL,	[code_d] [int] NOT NULL,	[date] [nchar](10) NULL,	[sharh] [nvarchar](500) NULL,	[sanad] [nchar](10) NULL,	[falag] [nchar](10) NULL,	[code_a] [char](10) NOT NULL,	[code_sh] [char](10) NOT NULL,	[code_b] [char](10) NOT NULL,	[code_da] [char](10) NOT NULL,	[code_dy] [char](10) NOT NULL,	[Mah] [int] NOT NULL, CONSTRAINT [PK_Takhsis1] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_d] ASC,	[code_a] ASC,	[code_sh] ASC,	[code_b] ASC,	[code_da] ASC,	[code_dy] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]  ALTER TABLE [dbo].[Takhsis1] ADD  CONSTRAINT [DF_Takhsis1_Mah]  DEFAULT ((0)) FOR [Mah] ", ClsFunction.DataType.DataTable)
        ' Takhsis2 is created bare, and every default is attached afterwards by its own ALTER in
        ' the same batch. Before those ALTERs run, no default applies to any column.
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[Takhsis2](	[salmali] [int] NOT NULL,	[code_d] [int] NOT NULL,	[r] [int] NOT NULL,	[code_h] [char](20) NULL,	[code_g] [int] NULL,	[code_k] [int] NULL,	[code_m] [int] NULL,	[code_t] [int] NULL,	[code_mh] [int] NULL,	[mab1] [numeric](21, 0) NULL,	[mab2] [numeric](21, 0) NULL,	[code_a] [char](10) NOT NULL,	[code_sh] [char](10) NOT NULL,	[code_b] [char](10) NOT NULL,	[code_da] [char](10) NOT NULL,	[code_dy] [char](10) NOT NULL,	[code_t2] [int] NOT NULL,	[code_goroh] [int] NOT NULL,	[code_zirgoroh] [int] NOT NULL,	[code_m1] [int] NOT NULL,	[code_m2] [int] NOT NULL,	[code_m3] [int] NOT NULL, CONSTRAINT [PK_Takhsis2] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_d] ASC,	[r] ASC,	[code_a] ASC,	[code_sh] ASC,	[code_b] ASC,[code_da] ASC,	[code_dy] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_h]  DEFAULT ('') FOR [code_h] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_g]  DEFAULT ((0)) FOR [code_g] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_k]  DEFAULT ((0)) FOR [code_k] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_m]  DEFAULT ((0)) FOR [code_m] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_t]  DEFAULT ((0)) FOR [code_t] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_mh]  DEFAULT ((0)) FOR [code_mh] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_mab1]  DEFAULT ((0)) FOR [mab1] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Table_1_mab]  DEFAULT ((0)) FOR [mab2] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_t2]  DEFAULT ((0)) FOR [code_t2] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_goroh]  DEFAULT ((0)) FOR [code_goroh] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_zirgoroh]  DEFAULT ((0)) FOR [code_zirgoroh] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_m1]  DEFAULT ((0)) FOR [code_m1] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_m2]  DEFAULT ((0)) FOR [code_m2] ALTER TABLE [dbo].[Takhsis2] ADD  CONSTRAINT [DF_Takhsis2_code_m3]  DEFAULT ((0)) FOR [code_m3] ", ClsFunction.DataType.DataTable)
        ' The sanad2markazhazines key includes group, subgroup and code_m1 to code_m3, so one
        ' sanad2 line identified by salmali, code_s and r can spread its mab over several such
        ' combinations.
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[sanad2markazhazines](	[salmali] [int] NOT NULL,	[code_s] [int] NOT NULL,	[r] [int] NOT NULL,	[code_a] [char](10) NOT NULL,	[code_sh] [char](10) NOT NULL,	[code_b] [char](10) NOT NULL,	[code_da] [char](10) NOT NULL,	[code_dy] [char](10) NOT NULL,	[code_goroh] [int] NOT NULL,	[code_zirgoroh] [int] NOT NULL,	[mab] [numeric](21, 0) NULL,	[code_m1] [int] NOT NULL DEFAULT ((0)),	[code_m2] [int] NOT NULL DEFAULT ((0)),	[code_m3] [int] NOT NULL DEFAULT ((0)),CONSTRAINT [PK_sanad2markazhazines] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_s] ASC,	[r] ASC,	[code_a] ASC,	[code_sh] ASC,	[code_b] ASC,	[code_da] ASC,	[code_dy] ASC,	[code_goroh] ASC,	[code_zirgoroh] ASC,	[code_m1] ASC,	[code_m2] ASC,	[code_m3] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)

        ' amzakonade on amzakonadegan is widened or set to nvarchar(20).
        objDbfunctions.FunQry(" ALTER TABLE amzakonadegan  ALTER COLUMN   amzakonade  [nvarchar](20) ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_Sys(" ALTER TABLE darkhast1 DROP CONSTRAINT [DF_darkhast1_sanad] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE darkhast1  ALTER COLUMN   sanad  [nvarchar](10) ", ClsFunction.DataType.DataTable)

        ' Takhsis1.sanad changes from nchar(10) to nvarchar(10). New values are stored without the
        ' padding nchar adds, while existing values keep their trailing spaces.
        objDbfunctions.FunQry(" ALTER TABLE Takhsis1  ALTER COLUMN   sanad  [nvarchar](10) ", ClsFunction.DataType.DataTable)
        ' p_av_vam_fardiA is keyed on shomare and the five region codes. It carries two account
        ' sets, code_g to code_t2 with gv1 to m31, and code_g2 to code_t22 with gv21 to m32. Every
        ' one of them is NOT NULL with a default of 0.
        str_qry = " CREATE TABLE [dbo].[p_av_vam_fardiA]"
        str_qry += " ("
        str_qry += " [shomare] [int] NOT NULL,"
        str_qry += " [tarikh] [nvarchar] (10) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [name_vam] [nvarchar] (150) COLLATE Arabic_CI_AS NULL,"
        str_qry += " [code_p] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL,"
        str_qry += " [code_g] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_g] DEFAULT ((0)),"
        str_qry += " [code_k] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_k] DEFAULT ((0)),"
        str_qry += " [code_m] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_m] DEFAULT ((0)),"
        str_qry += " [code_t] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_t] DEFAULT ((0)),"
        str_qry += " [code_t2] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_t2] DEFAULT ((0)),"
        str_qry += " [gv1] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_gv1] DEFAULT ((0)),"
        str_qry += " [zv1] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_zv1] DEFAULT ((0)),"
        str_qry += " [m11] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m11] DEFAULT ((0)),"
        str_qry += " [m21] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m12] DEFAULT ((0)),"
        str_qry += " [m31] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m13] DEFAULT ((0)),"
        str_qry += " [mablage_vam] [numeric] (18, 0) NULL,"
        str_qry += " [mablage_gest] [numeric] (18, 0) NULL,"
        str_qry += " [tedad_gest] [numeric] (18, 0) NULL,"
        str_qry += " [sale_geste] [int] NULL,"
        str_qry += " [mah_geste] [int] NULL,"
        str_qry += " [geyre_faal] [bit] NULL CONSTRAINT [DF_p_av_vam_fardiA_geyre_faal] DEFAULT ((0)),"
        str_qry += " [sabt] [bit] NULL CONSTRAINT [DF_p_av_vam_fardiA_sabt] DEFAULT ((0)),"
        str_qry += " [flag] [bit] NULL CONSTRAINT [DF_p_av_vam_fardiA_flag] DEFAULT ((0)),"
        str_qry += " [code_g2] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_g1] DEFAULT ((0)),"
        str_qry += " [code_k2] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_k1] DEFAULT ((0)),"
        str_qry += " [code_m2] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_m1] DEFAULT ((0)),"
        str_qry += " [code_t12] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_t1] DEFAULT ((0)),"
        str_qry += " [code_t22] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_t21_1] DEFAULT ((0)),"
        str_qry += " [gv21] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_gv11] DEFAULT ((0)),"
        str_qry += " [zv22] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_zv11] DEFAULT ((0)),"
        str_qry += " [m12] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m111] DEFAULT ((0)),"
        str_qry += " [m22] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m121] DEFAULT ((0)),"
        str_qry += " [m32] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m131] DEFAULT ((0)),"
        str_qry += " [Noe] [int] NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_m141] DEFAULT ((0)),"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_a] DEFAULT ((0)),"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_sh] DEFAULT ((0)),"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_b] DEFAULT ((0)),"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_da] DEFAULT ((0)),"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiA_code_dy] DEFAULT ((0))"
        str_qry += " )"
        str_qry += " ALTER TABLE [dbo].[p_av_vam_fardiA] ADD CONSTRAINT [PK_p_av_vam_fardiA] PRIMARY KEY CLUSTERED  ([shomare], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' p_av_vam_fardiATakhsis adds sale_geste and mah_geste to the loan key, so each loan holds
        ' at most one row per year and month. Vazeyat is required text without a default.
        str_qry = " CREATE TABLE [dbo].[p_av_vam_fardiATakhsis]"
        str_qry += " ("
        str_qry += "  [shomare] [int] NOT NULL,"
        str_qry += " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiATakhsis_code_a] DEFAULT ((0)),"
        str_qry += " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiATakhsis_code_sh] DEFAULT ((0)),"
        str_qry += " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiATakhsis_code_b] DEFAULT ((0)),"
        str_qry += " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiATakhsis_code_da] DEFAULT ((0)),"
        str_qry += " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_av_vam_fardiATakhsis_code_dy] DEFAULT ((0)),"
        str_qry += " [sale_geste] [int] NOT NULL,"
        str_qry += " [mah_geste] [int] NOT NULL,"
        str_qry += " [mablage_vam] [numeric] (18, 0) NULL,"
        str_qry += " [mablage_gest] [numeric] (18, 0) NULL,"
        str_qry += " [mablage_mande] [numeric] (18, 0) NULL,"
        str_qry += " [Vazeyat] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL"
        str_qry += " )"
        str_qry += " ALTER TABLE [dbo].[p_av_vam_fardiATakhsis] ADD CONSTRAINT [PK_p_av_vam_fardiATakhsis] PRIMARY KEY CLUSTERED  ([shomare], [code_a], [code_sh], [code_b], [code_da], [code_dy], [sale_geste], [mah_geste])"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' The view INNER JOINs each schedule row to its loan. The loan's own mablage_vam,
        ' mablage_gest, sale_geste and mah_geste are renamed with an A suffix, so they do not
        ' clash with the schedule row's columns of the same names.
        str_qry = "  CREATE VIEW [dbo].[p_av_vam_fardiATakhsisShow]"
        str_qry += "  AS"
        str_qry += "  SELECT        dbo.p_av_vam_fardiATakhsis.shomare, dbo.p_av_vam_fardiATakhsis.code_a, dbo.p_av_vam_fardiATakhsis.code_sh, dbo.p_av_vam_fardiATakhsis.code_b, dbo.p_av_vam_fardiATakhsis.code_da, "
        str_qry += "                       dbo.p_av_vam_fardiATakhsis.code_dy, dbo.p_av_vam_fardiATakhsis.sale_geste, dbo.p_av_vam_fardiATakhsis.mah_geste, dbo.p_av_vam_fardiATakhsis.mablage_vam, dbo.p_av_vam_fardiATakhsis.mablage_gest, "
        str_qry += "                   dbo.p_av_vam_fardiATakhsis.mablage_mande, dbo.p_av_vam_fardiATakhsis.Vazeyat, dbo.p_av_vam_fardiA.tarikh, dbo.p_av_vam_fardiA.name_vam, dbo.p_av_vam_fardiA.code_p, dbo.p_av_vam_fardiA.code_g, "
        str_qry += "                  dbo.p_av_vam_fardiA.code_k, dbo.p_av_vam_fardiA.code_m, dbo.p_av_vam_fardiA.code_t, dbo.p_av_vam_fardiA.code_t2, dbo.p_av_vam_fardiA.gv1, dbo.p_av_vam_fardiA.zv1, dbo.p_av_vam_fardiA.m11, "
        str_qry += "                 dbo.p_av_vam_fardiA.m21, dbo.p_av_vam_fardiA.m31, dbo.p_av_vam_fardiA.mablage_vam AS mablage_vamA, dbo.p_av_vam_fardiA.mablage_gest AS mablage_gestA, dbo.p_av_vam_fardiA.tedad_gest, "
        str_qry += "                 dbo.p_av_vam_fardiA.sale_geste AS sale_gesteA, dbo.p_av_vam_fardiA.mah_geste AS mah_gesteA, dbo.p_av_vam_fardiA.geyre_faal, dbo.p_av_vam_fardiA.code_g2, dbo.p_av_vam_fardiA.code_k2, dbo.p_av_vam_fardiA.code_m2, "
        str_qry += "                  dbo.p_av_vam_fardiA.code_t12, dbo.p_av_vam_fardiA.code_t22, dbo.p_av_vam_fardiA.gv21, dbo.p_av_vam_fardiA.zv22, dbo.p_av_vam_fardiA.m12, dbo.p_av_vam_fardiA.m22, dbo.p_av_vam_fardiA.m32, "
        str_qry += "                dbo.p_av_vam_fardiA.Noe, dbo.p_av_vam_fardiA.sanad, dbo.p_av_vam_fardiA.shomarechek, dbo.p_av_vam_fardiA.datechek, dbo.p_av_vam_fardiA.darvach"
        str_qry += "  FROM            dbo.p_av_vam_fardiATakhsis INNER JOIN"
        str_qry += "                 dbo.p_av_vam_fardiA ON dbo.p_av_vam_fardiATakhsis.shomare = dbo.p_av_vam_fardiA.shomare AND dbo.p_av_vam_fardiATakhsis.code_a = dbo.p_av_vam_fardiA.code_a AND "
        str_qry += "              dbo.p_av_vam_fardiATakhsis.code_sh = dbo.p_av_vam_fardiA.code_sh AND dbo.p_av_vam_fardiATakhsis.code_b = dbo.p_av_vam_fardiA.code_b AND "
        str_qry += "            dbo.p_av_vam_fardiATakhsis.code_da = dbo.p_av_vam_fardiA.code_da AND dbo.p_av_vam_fardiATakhsis.code_dy = dbo.p_av_vam_fardiA.code_dy"
        objDbfunctions.FunQry(str_qry, ClsFunction.DataType.DataTable)

        ' sanad is an int defaulting to 0, and shomarechek, datechek and darvach are text
        ' defaulting to '', so existing loans read 0 or empty.
        objDbfunctions.FunQry(" ALTER TABLE p_av_vam_fardiA  ADD   sanad  int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_av_vam_fardiA  ADD   shomarechek  [nvarchar] (10)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_av_vam_fardiA  ADD   datechek  [nvarchar] (10)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_av_vam_fardiA  ADD   darvach  [nvarchar] (150)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)

        ' Written last and with no WHERE, so every Soft_Version row takes the target text. On the
        ' next call, the exact match near the top returns before any schema step. An exception
        ' thrown anywhere above never reaches this line, so the next call starts the whole
        ' sequence again.
        objDbfunctions.FunQry(" update Soft_Version set  version='1403008'", ClsFunction.DataType.DataTable)

    End Sub

End Class
