' Runs once per form instance, on its first display, to bring the SQL Server schema to the shape
' the program's queries expect and then prepare the main window for the logged-in user. Database
' work goes mostly through objDbfunctions.FunQry, while the login picture, company name and
' sal_mali lookups use Form_voroda.con directly. Schema changes come first, partly gated on a test
' of TahavolAmval, so later steps such as the Darkhastkharid view and the code_dy backfill find
' their columns. The window part then fills status labels and shared fields such as data1,
' codesalmali and sal, may open two forms, and disables menu items per the user's vorod rights.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown is raised only the first time a form instance is displayed, so everything below runs
    ''' once per instance. Only three steps check whether their work was already done: the salmali
    ''' test on TahavolAmval, the vorod insert and the code_dy backfill. Every other CREATE or ADD
    ''' is simply issued again. Most of these calls sit outside any Try, so whether the handler gets
    ''' past one that meets an existing object depends on what FunQry does when a statement fails.
    ''' </summary>
    Private Sub Form2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Form_voroda.TextBox3.Text.Trim <> "110" Then
        End If


        ' This Try spans the settings read, the daftar_anbar rebuild and the whole gated setup. An
        ' exception from any statement jumps to the empty Catch, so every later statement in the
        ' block, down to the sabt column on TahavolAmval, is skipped for this run. Execution then
        ' resumes at the salmali column after End Try.
        Try
            Dim dt As New DataTable
            Dim dt2 As New DataTable
            ' Loads the two number settings from the first row of sabt_asnad; with no rows,
            ' TadadAshar and TadadMablagVahed keep whatever they held before. Val reads the
            ' leading number in each cell's text, so a stored 4 becomes 4 and a DBNull cell
            ' becomes 0. Both columns are added further down with a default of 4, which is what an
            ' existing row reads once they exist.
            dt = objDbfunctions.FunQry(" SELECT  TadadAshar,TadadMablagVahed  from   sabt_asnad ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TadadAshar = Val(dt.Rows(0)(0).ToString)
                TadadMablagVahed = Val(dt.Rows(0)(1).ToString)
            End If


            ' Builds the daftar_anbar view text as a UNION of three SELECTs over g_anbar and
            ' havale_a, each restricted to noe 'a'. Each branch stamps a sath constant: 2 for
            ' g_anbar rows paired with a havale_a row, 1 for g_anbar rows with no havale_a row for
            ' their document, and 3 for havale_a rows whose sh_gabz_r matches no g_anbar code_g.
            ' The column lists must stay aligned, because UNION matches columns by position, not
            ' by name.
            Dim st As String = "  ALTER VIEW [dbo].[daftar_anbar]"
            st &= "  AS"
            ' isnull replaces a NULL date with the empty literal, so date_g and date_h are never
            ' NULL in any branch; the raw g_anbar.date is still exposed as the last column.
            st &= "  SELECT     g_anbar.salmali, g_anbar.code_a, g_anbar.name, g_anbar.code_g, isnull(g_anbar.date,'') AS date_g, g_anbar.code_k, "
            st &= "      g_anbar.code_g_k, g_anbar.code_m_k, g_anbar.name2, g_anbar.tadad AS tadad_g, g_anbar.mab_v AS mab_v_g, "
            st &= "     g_anbar.sh_darkhast, havale_a.code_h, isnull(havale_a.date,'') AS date_h, havale_a.tadad AS tadad_h, havale_a.mab_v AS mab_v_h, "
            st &= "     2 AS sath, havale_a.code_m_m, havale_a.name_m, havale_a.code_m_t, havale_a.name_t, g_anbar.r, g_anbar.date"
            st &= "  FROM         g_anbar INNER JOIN"
            ' The sath 2 pairing needs more than the document link. It matches salmali, code_a and
            ' code_g against sh_gabz_r, and it also requires equal tadad and equal item codes
            ' (code_g_k with code_k_k, code_m_k with code_m_k). For example, a g_anbar line with
            ' tadad 10 and a havale_a line with tadad 6 on the same document and item do not pair
            ' here.
            st &= "      havale_a ON g_anbar.salmali = havale_a.salmali AND g_anbar.code_a = havale_a.code_a AND "
            st &= "      g_anbar.code_g = havale_a.sh_gabz_r AND g_anbar.noe = 'a' AND havale_a.noe = 'a' AND "
            st &= "      g_anbar.tadad = havale_a.tadad AND g_anbar.code_g_k = havale_a.code_k_k AND "
            st &= "      g_anbar.code_m_k = havale_a.code_m_k"
            ' UNION, not UNION ALL, so rows identical in every column collapse into one; two
            ' identical lines on the same document show only once in the view.
            st &= "  UNION"
            st &= "  SELECT     g_anbar_1.salmali, g_anbar_1.code_a, g_anbar_1.name AS name_a, g_anbar_1.code_g,isnull( g_anbar_1.date,'') AS date_g, g_anbar_1.code_k, "
            st &= "      g_anbar_1.code_g_k, g_anbar_1.code_m_k, g_anbar_1.name2 AS name_k, g_anbar_1.tadad AS tadad_g, g_anbar_1.mab_v AS mab_v_g, "
            st &= "     g_anbar_1.sh_darkhast, havale_a_1.code_h, isnull(havale_a_1.date,'') AS date_h, havale_a_1.tadad AS tadad_h, havale_a_1.mab_v AS mab_v_h, 1 AS sath, "
            st &= "       havale_a_1.code_m_m, havale_a_1.name_m, havale_a_1.code_m_t, havale_a_1.name_t, g_anbar_1.r, g_anbar_1.date"
            ' Branch sath 1 joins only on noe, salmali, code_a and code_g against sh_gabz_r,
            ' ignoring tadad and item. A g_anbar row therefore lands here only when no havale_a
            ' row at all points at its document. A g_anbar row whose document has havale_a lines
            ' that differ in tadad or item is absent from both this branch and the sath 2 branch.
            st &= "  FROM         g_anbar AS g_anbar_1 LEFT OUTER JOIN"
            st &= "    havale_a AS havale_a_1 ON g_anbar_1.noe = havale_a_1.noe AND g_anbar_1.salmali = havale_a_1.salmali AND "
            st &= "      g_anbar_1.code_a = havale_a_1.code_a AND g_anbar_1.code_g = havale_a_1.sh_gabz_r"
            ' code_h IS NULL keeps only the rows where the left join found nothing. The noe filter
            ' sits in WHERE rather than ON, so it removes g_anbar rows of other kinds instead of
            ' just leaving them unmatched.
            st &= "  WHERE     (havale_a_1.code_h IS NULL) AND (g_anbar_1.noe = 'a')"
            st &= "  UNION"
            st &= "  SELECT     havale_a_2.salmali, havale_a_2.code_a, havale_a_2.name_a, g_anbar_2.code_g, isnull(g_anbar_2.date,'') AS date_g, havale_a_2.code_h_k, "
            st &= "            havale_a_2.code_k_k, havale_a_2.code_m_k, havale_a_2.name_k, g_anbar_2.tadad AS tadad_g, g_anbar_2.mab_v AS mab_v_g, "
            st &= "            g_anbar_2.sh_darkhast, havale_a_2.code_h, isnull(havale_a_2.date,'') AS date_h, havale_a_2.tadad AS tadad_h, havale_a_2.mab_v AS mab_v_h, 3 AS sath, "
            st &= "            havale_a_2.code_m_m, havale_a_2.name_m, havale_a_2.code_m_t, havale_a_2.name_t, havale_a_2.r, havale_a_2.date"
            ' Branch sath 3 mirrors sath 1 from the havale_a side: the right join keeps every
            ' havale_a row, and the WHERE below keeps those with no g_anbar match. Its key columns
            ' come from havale_a_2 because the g_anbar side is NULL for every row it keeps.
            ' code_g, tadad_g, mab_v_g and sh_darkhast come from g_anbar_2 and are therefore NULL,
            ' while date_g becomes the empty literal through isnull.
            st &= "  FROM         g_anbar AS g_anbar_2 RIGHT OUTER JOIN"
            st &= "      havale_a AS havale_a_2 ON g_anbar_2.noe = havale_a_2.noe AND g_anbar_2.salmali = havale_a_2.salmali AND "
            st &= "      g_anbar_2.code_a = havale_a_2.code_a AND g_anbar_2.code_g = havale_a_2.sh_gabz_r"
            st &= "   WHERE     (g_anbar_2.code_g IS NULL) AND (havale_a_2.noe = 'a')"
            ' ALTER VIEW replaces the whole definition of an existing view, so this succeeds only
            ' where daftar_anbar already exists; the table FunQry returns is not used.
            objDbfunctions.FunQry(st, ClsFunction.DataType.DataTable)

            ' Gate for the large setup block. INFORMATION_SCHEMA.COLUMNS has a row only if
            ' TahavolAmval exists with a column named salmali. On a database without it the query
            ' returns zero rows and the block runs. The CREATE TABLE inside gives TahavolAmval a
            ' salmali column, so on the next run the query returns one row and the block is
            ' skipped.
            dt = objDbfunctions.FunQry(" SELECT    table_name   FROM INFORMATION_SCHEMA.COLUMNS  where column_name='salmali' and  table_name='TahavolAmval' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ' Creates TahavolAmval with a composite primary key on Id and sh_amval, so one Id
                ' may repeat across different sh_amval values. salmali is NOT NULL with a default
                ' of 0, and its presence is what the gate above tests. daftar_amvalAsli later
                ' reads gb and kb from this table, taking the highest Id per sh_amval.
                objDbfunctions.FunQry("CREATE TABLE [dbo].[TahavolAmval]([Id] [int] NOT NULL,[DateS] [nvarchar] (50) COLLATE Arabic_CI_AS NULL,[ga] [int] NULL,[ka] [int] NULL,[gb] [int] NULL,[kb] [int] NULL,[gk] [int] NULL,[kk] [int] NULL,[gm] [int] NULL,[km] [int] NULL,[tedad] [decimal] (18, 5) NULL,[salmali] [int] NOT NULL CONSTRAINT [DF__TahavolAm__salma__650CE9D0] DEFAULT ((0)),[sh_amval] [numeric] (18, 0) NOT NULL)   ALTER TABLE [dbo].[TahavolAmval] ADD CONSTRAINT [PK_TahavolAmval] PRIMARY KEY CLUSTERED  ([Id], [sh_amval])", ClsFunction.DataType.DataTable)
                ' Creates zamayemA keyed on eight columns, salmali through code_dy plus id, so two
                ' rows may share all but one of them. The name column is of type image, which
                ' holds raw bytes; name_file, format and size sit beside it.
                objDbfunctions.FunQry("CREATE TABLE [dbo].[zamayemA]([salmali] [int] NOT NULL,[code_s] [int] NOT NULL,[code_a] [char](10) NOT NULL,[code_sh] [char](10) NOT NULL,	[code_b] [char](10) NOT NULL,	[code_da] [char](10) NOT NULL,[code_dy] [char](10) NOT NULL,[name] [image] NULL,	[name_file] [nvarchar](200) NULL,[id] [int] NOT NULL,[format] [char](10) NULL,[size] [int] NULL,[Noe] [nvarchar](1) NULL,CONSTRAINT [PK_zamayemA] PRIMARY KEY CLUSTERED ([salmali] ASC,[code_s] ASC,	[code_a] ASC,[code_sh] ASC,[code_b] ASC,[code_da] ASC,[code_dy] ASC,[id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("ALTER TABLE [dbo].[zamayemA]  ADD    size  [int] NOT NULL DEFAULT(0)   ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("ALTER TABLE [dbo].[zamayemA]   ADD   Noe  [nvarchar](3) NOT NULL DEFAULT('')  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE zamayemA  ALTER COLUMN   Noe  [nvarchar](3) ", ClsFunction.DataType.DataTable)

                ' Appends three image columns to sharcat. ALTER TABLE ADD places new columns after
                ' the existing ones, so the first column, which the status-bar code reads with
                ' Item(0) further down, stays the same.
                objDbfunctions.FunQry(" ALTER TABLE sharcat  ADD amza1    [image] NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sharcat  ADD amza2    [image] NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sharcat  ADD amza3    [image] NULL ", ClsFunction.DataType.DataTable)
                ' Adding a NOT NULL column with a DEFAULT fills every existing row with that
                ' default, so current sabt_asnad rows get 0 for each new flag. The same rule gives
                ' existing rows 1 for the later ShAmval and Bazsazikardex flags and 4 for the two
                ' integer settings.
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   NomayeshKala  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   CopyTMH  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   CopyHD  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' Redefines kala1 as kala joined to groh_kala on code1 against code and on
                ' salmali, exposing the group's amval and khadamat flags. The inner join drops
                ' kala rows whose group code has no groh_kala row in the same salmali.
                objDbfunctions.FunQry(" ALTER VIEW [dbo].[kala1] AS SELECT        kala_1.code1, kala_1.code2, kala_1.name2, kala_1.vahad, kala_1.nogta_s, kala_1.gimat1, kala_1.gimat2, kala_1.gimat3, kala_1.gimat4, kala_1.m_f, kala_1.salmali,groh_kala.name, kala_1.code_k,groh_kala.amval,   groh_kala.khadamat FROM           kala AS kala_1 INNER JOIN       groh_kala ON kala_1.code1 =groh_kala.code AND kala_1.salmali =groh_kala.salmali ", ClsFunction.DataType.DataTable)
                ' TadadAshar and TadadMablagVahed are the two settings read at the top of this
                ' handler; existing sabt_asnad rows receive 4 for both.
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   TadadAshar  [int] NOT NULL DEFAULT(4) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   TadadMablagVahed  [int] NOT NULL DEFAULT(4) ", ClsFunction.DataType.DataTable)

                ' These item-code columns on forosh_amval are what the showa view and
                ' forosh_amval_showafu compare with g_anbar and the opening tables. Existing rows
                ' get 0, which pairs them only with source rows whose item codes are also 0.
                objDbfunctions.FunQry(" ALTER TABLE forosh_amval  ADD   code_g_k  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE forosh_amval  ADD   code_m_k  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE forosh_amval  ADD   Noe  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' Changes forosh_amval.sh_amval to numeric(12, 0); the joins below compare it with
                ' sh_amval in g_anbar, mojode_aval_dore_amval and the vahedha view.
                objDbfunctions.FunQry(" ALTER TABLE forosh_amval  ALTER COLUMN   sh_amval  numeric(12, 0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE entagal_amval2  ADD   code_g_k  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE entagal_amval2  ADD   code_m_k  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' CREATE VIEW fails when the view exists and ALTER VIEW fails when it does not, so
                ' this pair first makes sure forosh_amval_showa exists and then sets its final
                ' definition, which adds forosh_amval.Noe to every branch. The three branches join
                ' forosh_amval on sh_amval and both item codes: first to g_anbar rows of noe 'b',
                ' then to mojode_aval_dore_amval, then to mojode_aval_dore_amval_vahedha_show. The
                ' first two branches supply the literal '0' for code_k_m, code_m_m, code_k_t and
                ' code_m_t, and the third takes them from the view.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[forosh_amval_showa] AS SELECT        forosh_amval.date_f, forosh_amval.sh_amval, forosh_amval.mab, forosh_amval.sh_soratjalase, forosh_amval.sharh, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k,     g_anbar.name2, forosh_amval.code_f, g_anbar.vahad, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t  FROM            forosh_amval INNER JOIN     g_anbar ON forosh_amval.sh_amval = g_anbar.sh_amval AND g_anbar.noe = 'b' AND forosh_amval.code_g_k = g_anbar.code_g_k AND forosh_amval.code_m_k = g_anbar.code_m_k union  SELECT        forosh_amval_1.date_f, forosh_amval_1.sh_amval, forosh_amval_1.mab, forosh_amval_1.sh_soratjalase, forosh_amval_1.sharh, mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g,      mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, forosh_amval_1.code_f, mojode_aval_dore_amval.vahad, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a,   mojode_aval_dore_amval.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t FROM            forosh_amval AS forosh_amval_1 INNER JOIN   mojode_aval_dore_amval ON forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval AND forosh_amval_1.code_g_k = mojode_aval_dore_amval.code_k_g AND    forosh_amval_1.code_m_k = mojode_aval_dore_amval.code_k_k	 union	 SELECT        forosh_amval_2.date_f, forosh_amval_2.sh_amval, forosh_amval_2.mab, forosh_amval_2.sh_soratjalase, forosh_amval_2.sharh, mojode_aval_dore_amval_vahedha_show.code_k,      mojode_aval_dore_amval_vahedha_show.code_k_g, mojode_aval_dore_amval_vahedha_show.code_k_k, mojode_aval_dore_amval_vahedha_show.name_k, forosh_amval_2.code_f,  mojode_aval_dore_amval_vahedha_show.vahad, mojode_aval_dore_amval_vahedha_show.code_a, mojode_aval_dore_amval_vahedha_show.name_a, mojode_aval_dore_amval_vahedha_show.salmali,    mojode_aval_dore_amval_vahedha_show.code_k_m, mojode_aval_dore_amval_vahedha_show.code_m_m, mojode_aval_dore_amval_vahedha_show.code_k_t,    mojode_aval_dore_amval_vahedha_show.code_m_t FROM            forosh_amval AS forosh_amval_2 INNER JOIN        mojode_aval_dore_amval_vahedha_show ON forosh_amval_2.sh_amval = mojode_aval_dore_amval_vahedha_show.sh_amval AND     forosh_amval_2.code_g_k = mojode_aval_dore_amval_vahedha_show.code_k_g AND forosh_amval_2.code_m_k = mojode_aval_dore_amval_vahedha_show.code_k_k", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("ALTER VIEW [dbo].[forosh_amval_showa] AS SELECT        forosh_amval.date_f, forosh_amval.sh_amval, forosh_amval.mab, forosh_amval.sh_soratjalase, forosh_amval.sharh, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k,     g_anbar.name2, forosh_amval.code_f, g_anbar.vahad, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t,forosh_amval.Noe FROM            forosh_amval INNER JOIN     g_anbar ON forosh_amval.sh_amval = g_anbar.sh_amval AND g_anbar.noe = 'b' AND forosh_amval.code_g_k = g_anbar.code_g_k AND forosh_amval.code_m_k = g_anbar.code_m_k union  SELECT        forosh_amval_1.date_f, forosh_amval_1.sh_amval, forosh_amval_1.mab, forosh_amval_1.sh_soratjalase, forosh_amval_1.sharh, mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g,      mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, forosh_amval_1.code_f, mojode_aval_dore_amval.vahad, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a,   mojode_aval_dore_amval.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t, forosh_amval_1.Noe FROM            forosh_amval AS forosh_amval_1 INNER JOIN   mojode_aval_dore_amval ON forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval AND forosh_amval_1.code_g_k = mojode_aval_dore_amval.code_k_g AND    forosh_amval_1.code_m_k = mojode_aval_dore_amval.code_k_k	 union	 SELECT        forosh_amval_2.date_f, forosh_amval_2.sh_amval, forosh_amval_2.mab, forosh_amval_2.sh_soratjalase, forosh_amval_2.sharh, mojode_aval_dore_amval_vahedha_show.code_k,      mojode_aval_dore_amval_vahedha_show.code_k_g, mojode_aval_dore_amval_vahedha_show.code_k_k, mojode_aval_dore_amval_vahedha_show.name_k, forosh_amval_2.code_f,  mojode_aval_dore_amval_vahedha_show.vahad, mojode_aval_dore_amval_vahedha_show.code_a, mojode_aval_dore_amval_vahedha_show.name_a, mojode_aval_dore_amval_vahedha_show.salmali,    mojode_aval_dore_amval_vahedha_show.code_k_m, mojode_aval_dore_amval_vahedha_show.code_m_m, mojode_aval_dore_amval_vahedha_show.code_k_t,    mojode_aval_dore_amval_vahedha_show.code_m_t, forosh_amval_2.Noe FROM            forosh_amval AS forosh_amval_2 INNER JOIN        mojode_aval_dore_amval_vahedha_show ON forosh_amval_2.sh_amval = mojode_aval_dore_amval_vahedha_show.sh_amval AND     forosh_amval_2.code_g_k = mojode_aval_dore_amval_vahedha_show.code_k_g AND forosh_amval_2.code_m_k = mojode_aval_dore_amval_vahedha_show.code_k_k", ClsFunction.DataType.DataTable)

                ' entagal_amval_showa joins each entagal_amval1 header to its entagal_amval2 lines
                ' on Id and salmali. It looks up three hasab_moein names (Mabda, Magsad and
                ' Tahvilgirande), each by code1, code2 and salmali. tadad is derived rather than
                ' stored: a line whose mab_v is 500 gets tadad 1 and mablag_k 500. A mab_v of 0 or
                ' NULL gives tadad 0, because the CASE falls to ELSE whenever the comparison is
                ' not true.
                objDbfunctions.FunQry(" CREATE VIEW [dbo].[entagal_amval_showa]  AS SELECT        entagal_amval1.salmali, entagal_amval1.Id, entagal_amval1.Date, entagal_amval1.CodeKMabda, entagal_amval1.CodeMMabda, hasab_moein_2.code_h AS code_h_Mabda,   hasab_moein_2.name2 AS name_h_Mabda, entagal_amval1.CodeKMagsad, entagal_amval1.CodeMMagsad, hasab_moein_1.code_h AS code_h_Magsad, hasab_moein_1.name2 AS name_h_Magdad,   entagal_amval1.falag, entagal_amval1.sabt, entagal_amval2.r, entagal_amval2.CodeKTahvilgirande, entagal_amval2.CodeMTahvilgirande, hasab_moein.code_h AS code_h_Tahvilgirande,   hasab_moein.name2 AS name_h_Tahvilgirande, entagal_amval2.IdAmval, Kala_entagal_amval_show.code_h_k, Kala_entagal_amval_show.name_k, Kala_entagal_amval_show.code_k_k,    Kala_entagal_amval_show.code_m_k, Kala_entagal_amval_show.mab_v, Kala_entagal_amval_show.vahad, CASE WHEN Kala_entagal_amval_show.mab_v > 0 THEN 1 ELSE 0 END AS tadad,      Kala_entagal_amval_show.mab_v AS mablag_k, entagal_amval1.sharh FROM            Kala_entagal_amval_show RIGHT OUTER JOIN     entagal_amval2 ON Kala_entagal_amval_show.code_m_k = entagal_amval2.code_m_k AND Kala_entagal_amval_show.code_k_k = entagal_amval2.code_g_k AND       Kala_entagal_amval_show.sh_amval = entagal_amval2.IdAmval LEFT OUTER JOIN     hasab_moein ON entagal_amval2.salmali = hasab_moein.salmali AND entagal_amval2.CodeKTahvilgirande = hasab_moein.code1 AND     entagal_amval2.CodeMTahvilgirande = hasab_moein.code2 RIGHT OUTER JOIN    entagal_amval1 LEFT OUTER JOIN      hasab_moein AS hasab_moein_2 ON entagal_amval1.salmali = hasab_moein_2.salmali AND entagal_amval1.CodeKMabda = hasab_moein_2.code1 AND        entagal_amval1.CodeMMabda = hasab_moein_2.code2 LEFT OUTER JOIN     hasab_moein AS hasab_moein_1 ON entagal_amval1.salmali = hasab_moein_1.salmali AND entagal_amval1.CodeKMagsad = hasab_moein_1.code1 AND         entagal_amval1.CodeMMagsad = hasab_moein_1.code2 ON entagal_amval2.Id = entagal_amval1.Id AND entagal_amval2.salmali = entagal_amval1.salmali ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   VabasteShAmval    [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE havale_a1  ADD   masrafkonande  [nvarchar](200) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE havale_a1  ADD   shobe  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE havale_a1  ADD   mahal  [nvarchar](300) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   foroshandeh  [nvarchar](300) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   foroshandehadress  [nvarchar](300) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                ' Raises the name columns in kala, hasab_moein and the mojode_aval_dore tables to
                ' nvarchar(200); views built on them pass name2 and name_k through unchanged, so
                ' they carry the wider text.
                objDbfunctions.FunQry(" ALTER TABLE kala  ALTER COLUMN   name2  [nvarchar](200) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE hasab_moein  ALTER COLUMN   name2  [nvarchar](200) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore_amval_vahedha  ALTER COLUMN   name_k  [nvarchar](200) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore  ALTER COLUMN   name_k  [nvarchar](200) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore_amval  ALTER COLUMN   name_k  [nvarchar](200) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore_m  ALTER COLUMN   name_k  [nvarchar](200) ", ClsFunction.DataType.DataTable)
                ' The four updates rewrite name2 in kala and hasab_moein. Each Arabic yeh becomes
                ' the Farsi yeh, and each Arabic kaf becomes the keheh form. After this, existing
                ' names use one form of each letter, so text comparisons on those names no longer
                ' depend on which form was stored.
                objDbfunctions.FunQry(" update kala set name2= replace(name2,N'ي',N'ی')", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("  update kala set name2= replace(name2,N'ك',N'ک')", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update hasab_moein set name2= replace(name2,N'ي',N'ی')", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("  update hasab_moein set name2= replace(name2,N'ك',N'ک')", ClsFunction.DataType.DataTable)
                ' The Darkhastkharid view joins each Darkhastkharid1 header to its Darkhastkharid2
                ' lines on salmali and code_g, then to kala for name2 and vahad. The left joins
                ' let a header without lines still appear once, with NULL line columns. mab_k is
                ' mab_v times tadad: 2500 per unit times 3 gives 7500. The ALTER after the gated
                ' block replaces this definition.
                objDbfunctions.FunQry(" ALTER VIEW  Darkhastkharid AS SELECT        Darkhastkharid1.salmali, Darkhastkharid1.code_g, Darkhastkharid1.date, Darkhastkharid2.r, Darkhastkharid2.code_k, Darkhastkharid2.code_g_k, Darkhastkharid2.code_m_k,    kala.name2, Darkhastkharid2.tadad, Darkhastkharid2.mab_v, Darkhastkharid1.sabt, kala.vahad, Darkhastkharid1.falag,    Darkhastkharid2.mab_v * Darkhastkharid2.tadad AS mab_k, Darkhastkharid1.Sharh, Darkhastkharid2.Moshakhasat, Darkhastkharid2.Tozihat, Darkhastkharid1.Code1D,  Darkhastkharid1.Code2D, Darkhastkharid1.Code1M, Darkhastkharid1.Code2M, Darkhastkharid1.foroshandeh, Darkhastkharid1.foroshandehadress,Darkhastkharid1.ShAndikator, Darkhastkharid1.DateAndikator  FROM            Darkhastkharid1 LEFT OUTER JOIN    Darkhastkharid2 ON Darkhastkharid1.salmali = Darkhastkharid2.salmali AND Darkhastkharid1.code_g = Darkhastkharid2.code_g LEFT OUTER JOIN kala ON Darkhastkharid2.code_g_k = kala.code1 AND Darkhastkharid2.code_m_k = kala.code2 AND Darkhastkharid2.salmali = kala.salmali", ClsFunction.DataType.DataTable)
                ' Adds code_s and three pairs of amount columns to g_anbar1. In each pair the D
                ' column is decimal(18, 5) and the M column is decimal(18, 0), so M values hold
                ' whole numbers only.
                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   code_s  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)


                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   DAf  decimal(18, 5) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   MAf  decimal(18, 0) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   DKa  decimal(18, 5) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   MKa  decimal(18, 0) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   DAz  decimal(18, 5) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   MAz  decimal(18, 0) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' Adds two numbered groups of integer columns to g_anbar2 (g, k, m, t, v and m
                ' with suffix 1, then suffix 2), followed by text codes and the salmaliKh,
                ' code_gKh and rKh columns, all with defaults. The g_anbar view rebuilt later in
                ' this handler selects every one of them by name, so they must exist before that
                ' ALTER runs.
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   g1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   k1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   t11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   t21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   v11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   v21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m31  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   g2  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   k2  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m2  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   t12  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   t22  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   v12  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   v22  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m12  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m22  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   m32  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   code_h1  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   code_v1  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   code_h2  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   code_v2  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   salmaliKh  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   code_gKh  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   rKh  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' havale_a2 receives the same salmaliKh, code_gKh and rKh trio as g_anbar2; the
                ' havale_a view rebuilt later exposes all three.
                objDbfunctions.FunQry(" ALTER TABLE havale_a2  ADD   salmaliKh  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE havale_a2  ADD   code_gKh  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE havale_a2  ADD   rKh  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' pish_farz gains three integer codes and one text code, each NOT NULL with a
                ' default, so the table's existing rows stay valid.
                objDbfunctions.FunQry(" ALTER TABLE pish_farz  ADD   code3  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE pish_farz  ADD   code4  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE pish_farz  ADD   code5  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE pish_farz  ADD   code  [nvarchar](100) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)

                ' Creates Darkhastkharid1 keyed on salmali and code_g. The DEFAULT constraint
                ' written after Code2M gives that column 0 when an insert omits it.
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[Darkhastkharid1]([salmali] [int] NOT NULL,[code_g] [int] NOT NULL,[date] [char] (10) COLLATE Arabic_CI_AS NULL,[sabt] [int] NULL,[falag] [char] (1) COLLATE Arabic_CI_AS NULL,[Code1D] [int] NULL,[Code2D] [int] NULL,[Code1M] [int] NULL,[Code2M] [int] NULL CONSTRAINT [DF_Darkhastkharid1_code_s] DEFAULT ((0)),[Sharh] [nvarchar] (300) COLLATE Arabic_CI_AS NULL) ALTER TABLE [dbo].[Darkhastkharid1] ADD CONSTRAINT [PK_Darkhastkharid1_1] PRIMARY KEY CLUSTERED  ([salmali], [code_g])", ClsFunction.DataType.DataTable)
                ' Darkhastkharid2 adds r to the header key, so each line is identified by salmali,
                ' code_g and r. tadad and mab_v are float, so the mab_k product in the view is
                ' float too.
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[Darkhastkharid2]([salmali] [int] NOT NULL,[code_g] [int] NOT NULL,[r] [int] NOT NULL,[code_k] [int] NULL,[code_g_k] [int] NULL,[code_m_k] [int] NULL,[tadad] [float] NULL,[mab_v] [float] NULL,[Moshakhasat] [nvarchar] (300) COLLATE Arabic_CI_AS NULL,[Tozihat] [nvarchar] (300) COLLATE Arabic_CI_AS NULL)  ALTER TABLE [dbo].[Darkhastkharid2] ADD CONSTRAINT [PK_Darkhastkharid2_1] PRIMARY KEY CLUSTERED  ([salmali], [code_g], [r]) ", ClsFunction.DataType.DataTable)

                ' Same CREATE-then-ALTER pairing as for forosh_amval_showa: the CREATE makes sure
                ' the view exists, and the ALTER sets the definition that adds the foroshandeh
                ' columns.
                objDbfunctions.FunQry(" CREATE VIEW  Darkhastkharid AS SELECT        Darkhastkharid1.salmali, Darkhastkharid1.code_g, Darkhastkharid1.date, Darkhastkharid2.r, Darkhastkharid2.code_k, Darkhastkharid2.code_g_k, Darkhastkharid2.code_m_k,    kala.name2, Darkhastkharid2.tadad, Darkhastkharid2.mab_v, Darkhastkharid1.sabt, kala.vahad, Darkhastkharid1.falag,    Darkhastkharid2.mab_v * Darkhastkharid2.tadad AS mab_k, Darkhastkharid1.Sharh, Darkhastkharid2.Moshakhasat, Darkhastkharid2.Tozihat, Darkhastkharid1.Code1D,  Darkhastkharid1.Code2D, Darkhastkharid1.Code1M, Darkhastkharid1.Code2M FROM            Darkhastkharid1 LEFT OUTER JOIN    Darkhastkharid2 ON Darkhastkharid1.salmali = Darkhastkharid2.salmali AND Darkhastkharid1.code_g = Darkhastkharid2.code_g LEFT OUTER JOIN kala ON Darkhastkharid2.code_g_k = kala.code1 AND Darkhastkharid2.code_m_k = kala.code2 AND Darkhastkharid2.salmali = kala.salmali", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER VIEW  Darkhastkharid AS SELECT        Darkhastkharid1.salmali, Darkhastkharid1.code_g, Darkhastkharid1.date, Darkhastkharid2.r, Darkhastkharid2.code_k, Darkhastkharid2.code_g_k, Darkhastkharid2.code_m_k,    kala.name2, Darkhastkharid2.tadad, Darkhastkharid2.mab_v, Darkhastkharid1.sabt, kala.vahad, Darkhastkharid1.falag,    Darkhastkharid2.mab_v * Darkhastkharid2.tadad AS mab_k, Darkhastkharid1.Sharh, Darkhastkharid2.Moshakhasat, Darkhastkharid2.Tozihat, Darkhastkharid1.Code1D,  Darkhastkharid1.Code2D, Darkhastkharid1.Code1M, Darkhastkharid1.Code2M, Darkhastkharid1.foroshandeh, Darkhastkharid1.foroshandehadress  FROM            Darkhastkharid1 LEFT OUTER JOIN    Darkhastkharid2 ON Darkhastkharid1.salmali = Darkhastkharid2.salmali AND Darkhastkharid1.code_g = Darkhastkharid2.code_g LEFT OUTER JOIN kala ON Darkhastkharid2.code_g_k = kala.code1 AND Darkhastkharid2.code_m_k = kala.code2 AND Darkhastkharid2.salmali = kala.salmali", ClsFunction.DataType.DataTable)
                ' Rebuilds kardaks from scratch in three steps: drop the default on Kala, drop the
                ' table, then create a new empty one. Any rows kardaks held are gone afterwards,
                ' so code that reads kardaks finds no rows until it is filled again.
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[kardaks] DROP CONSTRAINT [DF_kardaks_Kala] ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" DROP TABLE [dbo].[kardaks] ", ClsFunction.DataType.DataTable)
                ' IdRadif is IDENTITY(1,1): the first inserted row gets 1, each later insert the
                ' next number, and it is not part of the key. Kala defaults to 1 and is the last
                ' of eight primary-key columns, so the same line may exist once with Kala 1 and
                ' once with Kala 0.
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[kardaks]([salmali] [int] NOT NULL,[code_f] [int] NOT NULL,[r] [int] NOT NULL,[noe] [char](2) NOT NULL,[date] [char](15) NULL,[Time] [nchar](10) NULL,[code_a] [int] NOT NULL,[code_k_g] [int] NOT NULL,[code_k_k] [int] NOT NULL,[t_v] [float] NULL,[g_v] [float] NULL,[g_v_k] [float] NULL,[t_s] [float] NULL,[g_s_v] [float] NULL,[g_s_k] [float] NULL,[t_m] [float] NULL,[g_m_v] [float] NULL,[g_m_k] [float] NULL,[code_m] [nvarchar](50) NULL,[name_m] [nvarchar](50) NULL,[IdRadif] [numeric](18, 0) IDENTITY(1,1) NOT NULL,[Kala] [bit] NOT NULL,CONSTRAINT [PK_kardaks_1] PRIMARY KEY CLUSTERED ([salmali] ASC,[code_f] ASC,[r] ASC,[noe] ASC,[code_a] ASC,[code_k_g] ASC,[code_k_k] ASC,[Kala] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY] ALTER TABLE [dbo].[kardaks] ADD  CONSTRAINT [DF_kardaks_Kala]  DEFAULT ((1)) FOR [Kala]", ClsFunction.DataType.DataTable)
                ' Unlike the other sabt_asnad flags, ShAmval and Bazsazikardex default to 1, so
                ' every existing row starts with them set.
                objDbfunctions.FunQry("ALTER TABLE sabt_asnad  ADD   ShAmval  [bit] NOT NULL DEFAULT(1)", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("ALTER TABLE sabt_asnad  ADD   Bazsazikardex  [bit] NOT NULL DEFAULT(1)", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("ALTER TABLE sabt_asnad  ADD   Bazsazikardex  [bit] NOT NULL DEFAULT(1)", ClsFunction.DataType.DataTable)
                ' vorod.Flag defaults to 0; the vorod insert after the gated block copies Flag
                ' along with the other columns of user '1'.
                objDbfunctions.FunQry(" ALTER TABLE vorod  ADD   Flag  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' FrmFlag's key is CodeKarbar, FrmName, code and salmali, so a user can hold one
                ' row per form, code and salmali. This handler later deletes every row for the
                ' logging-in user.
                objDbfunctions.FunQry("CREATE TABLE [dbo].[FrmFlag]([CodeKarbar] [int] NOT NULL,[FrmName] [nvarchar](50) NOT NULL,[code] [nvarchar](50) NOT NULL,[salmali] [int] NOT NULL, CONSTRAINT [PK_FrmFlag] PRIMARY KEY CLUSTERED ([CodeKarbar] ASC,[FrmName] ASC,[code] ASC,[salmali] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", ClsFunction.DataType.DataTable)

                ' chek_GabzAnbar lists g_anbar1 documents whose date sorts after the earliest date
                ' of any higher-numbered document with the same code_a, noe and salmali. Example:
                ' document 5 is dated D5, document 6 is dated D6, and D6 sorts before D5. The
                ' subquery for document 5 returns D6, D5 > D6 holds, so document 5 is listed. The
                ' highest-numbered document is never listed, because its subquery returns NULL.
                ' The dates are text, so the comparison is textual.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[chek_GabzAnbar] AS SELECT        code_g, date, salmali, noe, code_a FROM            dbo.g_anbar1 AS b WHERE        (date >   (SELECT        MIN(date) AS Expr1  FROM            dbo.g_anbar1 AS a   WHERE        (code_a = b.code_a) AND (noe = b.noe) AND (salmali = b.salmali) AND (code_g > b.code_g)))", ClsFunction.DataType.DataTable)
                ' Same test for havale_a1, ordering documents by code_h instead of code_g.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[chek_HavaleAnbar] AS SELECT        code_h, date, salmali, noe, code_a FROM            dbo.havale_a1 AS b WHERE        (date >    (SELECT        MIN(date) AS Expr1   FROM            dbo.havale_a1 AS a  WHERE        (code_a = b.code_a) AND (noe = b.noe) AND (salmali = b.salmali) AND (code_h > b.code_h)))", ClsFunction.DataType.DataTable)
                ' entagal_amval_anbar keeps items whose sh_amval is above '0', that appear as
                ' IdAmval in entagal_amval_show, and that do not appear in forosh_amval. The first
                ' branch reads havale_a rows of noe 'b', and the second reads the vahedha view.
                ' NOT IN returns no rows at all if the forosh_amval subquery yields a NULL
                ' sh_amval.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[entagal_amval_anbar] AS SELECT        sh_amval, code_k_k, code_m_k, code_a, name_a, tadad, mab_v, name_k, vahad, mab_k FROM            dbo.havale_a WHERE        (sh_amval > '0') AND (noe = 'b') AND (sh_amval NOT IN       (SELECT        sh_amval   FROM            dbo.forosh_amval)) AND (sh_amval IN    (SELECT        IdAmval    FROM            dbo.entagal_amval_show))union  SELECT        sh_amval, code_k_k, code_k_k AS Expr1, code_a, name_a, tadad, mablag_v, name_k, vahad, mablag_k FROM            dbo.mojode_aval_dore_amval_vahedha_show WHERE        (sh_amval > '0') AND (sh_amval NOT IN         (SELECT        sh_amval        FROM            dbo.forosh_amval)) AND (sh_amval IN   (SELECT        IdAmval    FROM            dbo.entagal_amval_show))", ClsFunction.DataType.DataTable)

                ' Inner join on CodeKarbar against vorod.code, so FrmFlag rows for a user code
                ' missing from vorod do not appear in FrmFlagShow.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[FrmFlagShow] AS SELECT        dbo.FrmFlag.CodeKarbar, dbo.vorod.name AS NameKarbar, dbo.FrmFlag.FrmName, dbo.FrmFlag.code, dbo.FrmFlag.salmali  FROM            dbo.FrmFlag INNER JOIN   dbo.vorod ON dbo.FrmFlag.CodeKarbar = dbo.vorod.code ", ClsFunction.DataType.DataTable)


                ' kardaks_Amval stitches several sources into one list and stamps each branch with
                ' a constant (3, 20, 22, 23, 24) that tells readers where a row came from. The
                ' 'false', zero and blank literals fill header positions the other sources lack.
                ' The last branch calls forosh_amval_showfu with Classfrm.code_dy concatenated
                ' into the statement, so the value current at creation time is fixed into the view
                ' definition as a literal.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[kardaks_Amval] AS SELECT        factor_kharid1.salmali, factor_kharid1.code_f, factor_kharid1.date, factor_kharid1.nagde, factor_kharid1.code_k, factor_kharid1.code_m, factor_kharid1.sharh,   factor_kharid1.darsad, factor_kharid1.tachphiph, factor_kharid1.sh_sanad, factor_kharid2.r, factor_kharid2.code_k AS Expr1, factor_kharid2.code_a, factor_kharid2.name_a,    factor_kharid2.tadad, factor_kharid2.mablag_vahad - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_vahad AS mablag_vahad,   factor_kharid2.mablag_kol - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_kol AS mablag_kol, factor_kharid2.name_k, factor_kharid2.vahad_k,   factor_kharid2.code_k_g, factor_kharid2.code_k_k, 3 AS Expr2, '' AS Expr3, '0' AS Expr4,'0' as  sh_amval FROM            factor_kharid1 INNER JOIN   factor_kharid2 ON factor_kharid1.salmali = factor_kharid2.salmali AND factor_kharid1.code_f = factor_kharid2.code_f UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 20 AS Expr2, '' AS Expr3,    '0' AS Expr4, sh_amval FROM            mojode_aval_dore_amval UNION SELECT        salmali, code_g, date, 'false' AS Expr1, 0 AS Expr2, 0 AS Expr3, '' AS Expr4, 0 AS Expr6, 0 AS Expr11, 0 AS Expr9, r, code_k, code_a, name, tadad, mab_v AS Expr10, mab_k AS Expr12, name2, vahad,       code_g_k, code_m_k, 22 AS Expr5, '' AS Expr7, '0' AS Expr8, sh_amval FROM            g_anbar WHERE        (noe = 'b') UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, '' AS Expr5, tadad, mab_v, mab_k, name_k, vahad, code_k_k, code_m_k,    23 AS Expr6, '' AS Expr7, '0' AS Expr8, sh_amval FROM            havale_a WHERE        (noe = 'b') UNION SELECT        salmali, code_f, date_f, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, code_k, code_a, name_a, '1' AS Expr5, mab, mab AS Expr6, name2, vahad, code_g_k, code_m_k,     24 AS Expr2, '' AS Expr3, '0' AS Expr7, sh_amval FROM            forosh_amval_showfu('" & Classfrm.code_dy & "') WHERE        (sh_amval NOT IN     (SELECT        sh_amval       FROM            havale_a2))", ClsFunction.DataType.DataTable)


                ' kardaks_AmvalVahed follows the same pattern with tags 3, 30, 31, 33, 34 and 32,
                ' adding four code_k_m-style columns to every branch. Each transfer line matched
                ' in entagal_amval_anbar yields two rows: tag 34 carries CodeKMabda and
                ' CodeMMabda, tag 32 carries CodeKMagsad and CodeMMagsad, and both carry the
                ' Tahvilgirande codes. Only forosh_amval_showfu rows with code_k_m above 0 are
                ' taken. The first two branches of that function supply the literal '0', so their
                ' rows drop out here.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[kardaks_AmvalVahed] AS SELECT        factor_kharid1.salmali, factor_kharid1.code_f, factor_kharid1.date, factor_kharid1.nagde, factor_kharid1.code_k, factor_kharid1.code_m, factor_kharid1.sharh,      factor_kharid1.darsad, factor_kharid1.tachphiph, factor_kharid1.sh_sanad, factor_kharid2.r, factor_kharid2.code_k AS Expr1, factor_kharid2.code_a, factor_kharid2.name_a,    factor_kharid2.tadad, factor_kharid2.mablag_vahad - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_vahad AS mablag_vahad,     factor_kharid2.mablag_kol - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_kol AS mablag_kol, factor_kharid2.name_k, factor_kharid2.vahad_k,   factor_kharid2.code_k_g, factor_kharid2.code_k_k, 3 AS Expr2, '' AS Expr3, '0' AS Expr4, '0' AS sh_amval, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t FROM            factor_kharid1 INNER JOIN   factor_kharid2 ON factor_kharid1.salmali = factor_kharid2.salmali AND factor_kharid1.code_f = factor_kharid2.code_f UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 30 AS Expr2, '' AS Expr3,    '0' AS Expr4, sh_amval, code_k_m, code_m_m, code_k_t, code_m_t FROM            mojode_aval_dore_amval_vahedha UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, '' AS Expr5, tadad, mab_v, mab_k, name_k, vahad, code_k_k, code_m_k,    31 AS Expr6, '' AS Expr7, '0' AS Expr8, sh_amval, code_k_m, code_m_m, code_k_t, code_m_t FROM            havale_a WHERE        (noe = 'b') UNION SELECT        salmali, code_f, date_f, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, code_k, code_a, name_a, '1' AS Expr5, mab, mab AS Expr6, name2, vahad, code_g_k, code_m_k,   33 AS Expr2, '' AS Expr3, '0' AS Expr7, sh_amval, code_k_m, code_m_m, code_k_t, code_m_t FROM            forosh_amval_showfu('" & Classfrm.code_dy & "') WHERE        code_k_m > 0 union SELECT        entagal_amval_show.salmali, entagal_amval_show.Id, entagal_amval_show.Date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, entagal_amval_show.code_h_k,      entagal_amval_anbar.code_a, entagal_amval_anbar.name_a, '1' AS Expr5, entagal_amval_show.mab_v, entagal_amval_anbar.mab_v AS Expr6, entagal_amval_anbar.name_k,     entagal_amval_show.vahad, entagal_amval_show.code_k_k, entagal_amval_show.code_m_k, 34 AS Expr2, '' AS Expr3, '0' AS Expr7, entagal_amval_anbar.sh_amval,   entagal_amval_show.CodeKMabda AS Expr8, entagal_amval_show.CodeMMabda AS Expr9,entagal_amval_show.CodeKTahvilgirande, entagal_amval_show.CodeMTahvilgirande FROM            entagal_amval_show INNER JOIN    entagal_amval_anbar ON entagal_amval_show.IdAmval = entagal_amval_anbar.sh_amval AND entagal_amval_show.code_k_k = entagal_amval_anbar.code_k_k AND   entagal_amval_show.code_m_k = entagal_amval_anbar.code_m_k union SELECT        entagal_amval_show.salmali, entagal_amval_show.Id, entagal_amval_show.Date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, entagal_amval_show.code_h_k,      entagal_amval_anbar.code_a, entagal_amval_anbar.name_a, '1' AS Expr5, entagal_amval_show.mab_v, entagal_amval_anbar.mab_v AS Expr6, entagal_amval_anbar.name_k,    entagal_amval_show.vahad, entagal_amval_show.code_k_k, entagal_amval_show.code_m_k, 32 AS Expr2, '' AS Expr3, '0' AS Expr7, entagal_amval_anbar.sh_amval,    entagal_amval_show.CodeKMagsad AS Expr8, entagal_amval_show.CodeMMagsad AS Expr9,entagal_amval_show.CodeKTahvilgirande, entagal_amval_show.CodeMTahvilgirande FROM            entagal_amval_show INNER JOIN  entagal_amval_anbar ON entagal_amval_show.IdAmval = entagal_amval_anbar.sh_amval AND entagal_amval_show.code_k_k = entagal_amval_anbar.code_k_k AND    entagal_amval_show.code_m_k = entagal_amval_anbar.code_m_k", ClsFunction.DataType.DataTable)
                ' ShAndikator and DateAndikator are read by the Darkhastkharid view, both in the
                ' ALTER earlier in this block and in the definition set after it.
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   ShAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   DateAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                ' This entagal_amval_show matches Kala_entagal_amval_show to transfer lines on
                ' sh_amval alone, whereas entagal_amval_showa also requires equal code_m_k and
                ' code_g_k. Two item rows sharing one IdAmval therefore both join here. The ALTER
                ' after the gated block replaces this definition with one that also carries
                ' code_dy.
                objDbfunctions.FunQry("ALTER VIEW [dbo].[entagal_amval_show] AS SELECT        entagal_amval1.salmali, entagal_amval1.Id, entagal_amval1.Date, entagal_amval1.CodeKMabda, entagal_amval1.CodeMMabda,      hasab_moein_2.code_h AS code_h_Mabda, hasab_moein_2.name2 AS name_h_Mabda, entagal_amval1.CodeKMagsad,      entagal_amval1.CodeMMagsad, hasab_moein_1.code_h AS code_h_Magsad, hasab_moein_1.name2 AS name_h_Magdad, entagal_amval1.falag,     entagal_amval1.sabt, entagal_amval2.r, entagal_amval2.CodeKTahvilgirande, entagal_amval2.CodeMTahvilgirande,      hasab_moein.code_h AS code_h_Tahvilgirande, hasab_moein.name2 AS name_h_Tahvilgirande, entagal_amval2.IdAmval,     Kala_entagal_amval_show.code_h_k, Kala_entagal_amval_show.name_k, Kala_entagal_amval_show.code_k_k,      Kala_entagal_amval_show.code_m_k, Kala_entagal_amval_show.mab_v, Kala_entagal_amval_show.vahad,   CASE WHEN Kala_entagal_amval_show.mab_v > 0 THEN 1 ELSE 0 END AS tadad, Kala_entagal_amval_show.mab_v AS mablag_k,   entagal_amval1.sharh FROM            Kala_entagal_amval_show RIGHT OUTER JOIN     entagal_amval2 ON Kala_entagal_amval_show.sh_amval = entagal_amval2.IdAmval LEFT OUTER JOIN     hasab_moein ON entagal_amval2.salmali = hasab_moein.salmali AND entagal_amval2.CodeKTahvilgirande = hasab_moein.code1 AND     entagal_amval2.CodeMTahvilgirande = hasab_moein.code2 RIGHT OUTER JOIN     entagal_amval1 LEFT OUTER JOIN    hasab_moein AS hasab_moein_2 ON entagal_amval1.salmali = hasab_moein_2.salmali AND      entagal_amval1.CodeKMabda = hasab_moein_2.code1 AND entagal_amval1.CodeMMabda = hasab_moein_2.code2 LEFT OUTER JOIN    hasab_moein AS hasab_moein_1 ON entagal_amval1.salmali = hasab_moein_1.salmali AND    entagal_amval1.CodeKMagsad = hasab_moein_1.code1 AND entagal_amval1.CodeMMagsad = hasab_moein_1.code2 ON    entagal_amval2.Id = entagal_amval1.Id AND entagal_amval2.salmali = entagal_amval1.salmali", ClsFunction.DataType.DataTable)
                ' forosh_amval_show pairs each sale with its source only by sh_amval, plus noe 'b'
                ' for g_anbar, without the item-code checks used in forosh_amval_showa.
                objDbfunctions.FunQry("ALTER VIEW [dbo].[forosh_amval_show] AS SELECT        forosh_amval.date_f, forosh_amval.sh_amval, forosh_amval.mab, forosh_amval.sh_soratjalase, forosh_amval.sharh, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k,      g_anbar.name2, forosh_amval.code_f, g_anbar.vahad, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.salmali, '0' AS code_k_m,'0' AS  code_m_m,'0' AS  code_k_t,'0' AS  code_m_t,forosh_amval.Noe  FROM            forosh_amval INNER JOIN     g_anbar ON forosh_amval.sh_amval = g_anbar.sh_amval AND g_anbar.noe = 'b' UNION SELECT        forosh_amval_1.date_f, forosh_amval_1.sh_amval, forosh_amval_1.mab, forosh_amval_1.sh_soratjalase, forosh_amval_1.sharh, mojode_aval_dore_amval.code_k,    mojode_aval_dore_amval.code_k_g, mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, forosh_amval_1.code_f, mojode_aval_dore_amval.vahad,    mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, mojode_aval_dore_amval.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t,forosh_amval_1.Noe FROM            forosh_amval AS forosh_amval_1 INNER JOIN      mojode_aval_dore_amval ON forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval UNION SELECT        forosh_amval_2.date_f, forosh_amval_2.sh_amval, forosh_amval_2.mab, forosh_amval_2.sh_soratjalase, forosh_amval_2.sharh, mojode_aval_dore_amval_vahedha_show.code_k,   mojode_aval_dore_amval_vahedha_show.code_k_g, mojode_aval_dore_amval_vahedha_show.code_k_k, mojode_aval_dore_amval_vahedha_show.name_k, forosh_amval_2.code_f,     mojode_aval_dore_amval_vahedha_show.vahad, mojode_aval_dore_amval_vahedha_show.code_a, mojode_aval_dore_amval_vahedha_show.name_a,      mojode_aval_dore_amval_vahedha_show.salmali, mojode_aval_dore_amval_vahedha_show.code_k_m, mojode_aval_dore_amval_vahedha_show.code_m_m,   mojode_aval_dore_amval_vahedha_show.code_k_t, mojode_aval_dore_amval_vahedha_show.code_m_t,forosh_amval_2.Noe FROM            forosh_amval AS forosh_amval_2 INNER JOIN    mojode_aval_dore_amval_vahedha_show ON forosh_amval_2.sh_amval = mojode_aval_dore_amval_vahedha_show.sh_amval", ClsFunction.DataType.DataTable)
                ' g_anbar_m groups by every selected column, which collapses identical rows the
                ' way DISTINCT would; takhphiph_r and takhphiph_k are fixed at 0. Lines whose kala
                ' or anbar lookup fails still appear, with NULL name2, vahad or name.
                objDbfunctions.FunQry("ALTER VIEW [dbo].[g_anbar_m] AS SELECT     g_anbar_m1.salmali, g_anbar_m1.code_a, anbar.name, g_anbar_m1.code_g, g_anbar_m1.date, g_anbar_m2.r,   g_anbar_m2.code_k, g_anbar_m2.code_g_k, g_anbar_m2.code_m_k, kala.name2, g_anbar_m2.tadad, g_anbar_m1.sabt,   kala.vahad, g_anbar_m1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, g_anbar_m1.code_kf, g_anbar_m1.code_mf,   hasab_moein.name2 AS name_f, hasab_moein.code_h, g_anbar_m1.sharh FROM         hasab_moein RIGHT OUTER JOIN  g_anbar_m1 ON hasab_moein.salmali = g_anbar_m1.salmali AND hasab_moein.code1 = g_anbar_m1.code_kf AND   hasab_moein.code2 = g_anbar_m1.code_mf LEFT OUTER JOIN   kala RIGHT OUTER JOIN    g_anbar_m2 ON kala.code1 = g_anbar_m2.code_g_k AND kala.code2 = g_anbar_m2.code_m_k AND   kala.salmali = g_anbar_m2.salmali LEFT OUTER JOIN   anbar ON g_anbar_m2.code_a = anbar.code AND g_anbar_m2.salmali = anbar.salmali ON  g_anbar_m1.salmali = g_anbar_m2.salmali AND g_anbar_m1.code_a = g_anbar_m2.code_a AND    g_anbar_m1.code_g = g_anbar_m2.code_g GROUP BY g_anbar_m1.salmali, g_anbar_m1.code_a, anbar.name, g_anbar_m1.code_g, g_anbar_m1.date, g_anbar_m2.r,      g_anbar_m2.code_k, g_anbar_m2.code_g_k, g_anbar_m2.code_m_k, kala.name2, g_anbar_m2.tadad, g_anbar_m1.sabt,    kala.vahad, g_anbar_m1.falag, g_anbar_m1.code_kf, g_anbar_m1.code_mf, hasab_moein.name2, hasab_moein.code_h,     g_anbar_m1.sharh", ClsFunction.DataType.DataTable)
                ' havale_a_m shows every havale_a_m1 header, with its lines when they exist. kala
                ' supplies name_k and vahad, and hasab_moein supplies name_m through code_k_m and
                ' code_m_m.
                objDbfunctions.FunQry("ALTER VIEW [dbo].[havale_a_m] AS SELECT     havale_a_m1.salmali, havale_a_m1.code_h, havale_a_m1.code_a, havale_a_m1.code_k_m, havale_a_m1.code_m_m,     havale_a_m1.code_h_m, havale_a_m1.date, havale_a_m1.sharh, havale_a_m1.falag, havale_a_m2.code_k_k,      havale_a_m2.code_m_k, havale_a_m2.code_h_k, havale_a_m2.tadad, kala.name2 AS name_k,    hasab_moein.name2 AS name_m, kala.vahad, havale_a_m1.sabt, havale_a_m2.r FROM         kala RIGHT OUTER JOIN     havale_a_m2 ON kala.salmali = havale_a_m2.salmali AND kala.code1 = havale_a_m2.code_k_k AND     kala.code2 = havale_a_m2.code_m_k RIGHT OUTER JOIN    havale_a_m1 LEFT OUTER JOIN     hasab_moein ON havale_a_m1.salmali = hasab_moein.salmali AND havale_a_m1.code_k_m = hasab_moein.code1 AND    havale_a_m1.code_m_m = hasab_moein.code2 ON havale_a_m2.salmali = havale_a_m1.salmali AND   havale_a_m2.code_h = havale_a_m1.code_h AND havale_a_m2.code_a = havale_a_m1.code_a ", ClsFunction.DataType.DataTable)
                ' kardaks_kala unions factor_kharid, mojode_aval_dore, factor_b_forosh,
                ' entegal_anbar, factor_forosh, factor_b_kharid, havala_masraf_dakhali, g_anbar,
                ' havale_a and the _m sources, each with its own tag. The first branch subtracts
                ' the header's tachphiph share from each line. With decimal or float columns, a
                ' tachphiph of 100 on a sum_kol of 1000 turns a mablag_vahad of 50 into 45. A
                ' header whose sum_kol is 0 makes that division fail when the view is read.
                ' entegal_anbar appears twice, tagged 4 with code_a2 and 8 with code_a1.
                objDbfunctions.FunQry("ALTER VIEW [dbo].[kardaks_kala] AS SELECT        factor_kharid1.salmali, factor_kharid1.code_f, factor_kharid1.date, factor_kharid1.nagde, factor_kharid1.code_k, factor_kharid1.code_m, factor_kharid1.sharh,     factor_kharid1.darsad, factor_kharid1.tachphiph, factor_kharid1.sh_sanad, factor_kharid2.r, factor_kharid2.code_k AS Expr1, factor_kharid2.code_a, factor_kharid2.name_a,  factor_kharid2.tadad, factor_kharid2.mablag_vahad - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_vahad AS mablag_vahad,   factor_kharid2.mablag_kol - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_kol AS mablag_kol, factor_kharid2.name_k, factor_kharid2.vahad_k,      factor_kharid2.code_k_g, factor_kharid2.code_k_k, 3 AS Expr2, '' AS Expr3, '0' AS Expr4 FROM            factor_kharid1 INNER JOIN     factor_kharid2 ON factor_kharid1.salmali = factor_kharid2.salmali AND factor_kharid1.code_f = factor_kharid2.code_f UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 1 AS Expr2, '' AS Expr3,     '0' AS Expr4 FROM            mojode_aval_dore UNION SELECT        factor_b_forosh1.salmali, factor_b_forosh1.code_f_b_f, factor_b_forosh1.date, factor_b_forosh1.nagde, factor_b_forosh1.code_k, factor_b_forosh1.code_m, factor_b_forosh1.sharh,    factor_b_forosh1.darsad, factor_b_forosh1.tachphiph, factor_b_forosh1.sh_sanad, factor_b_forosh2.r, factor_b_forosh2.code_K AS Expr1, factor_b_forosh2.code_a,   factor_b_forosh2.name_a, factor_b_forosh2.tadad, factor_b_forosh2.bahay_tamam_shode, factor_b_forosh2.mablag_k, factor_b_forosh2.name_k, factor_b_forosh2.vahad,    factor_b_forosh2.code_k_g, factor_b_forosh2.code_k_k, 5 AS Expr2, factor_b_forosh2.code_f, '0' AS Expr3 FROM            factor_b_forosh1 INNER JOIN      factor_b_forosh2 ON factor_b_forosh1.code_f_b_f = factor_b_forosh2.code_f_b_f AND factor_b_forosh1.salmali = factor_b_forosh2.salmali UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS j, ' ' AS c, 0 AS d, 0 AS e, r, code_k, code_a2, name_a2, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 4 AS Expr4, '' AS Expr2,     '0' AS Expr3 FROM            entegal_anbar UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS j, ' ' AS c, 0 AS d, 0 AS e, r, code_k, code_a1, name_a1, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 8 AS Expr4, '' AS Expr2, '0' AS Expr3 FROM            entegal_anbar AS entegal_anbar_1 UNION SELECT        factor_forosh1.salmali, factor_forosh1.code_f_f, factor_forosh1.date, factor_forosh1.nagde, factor_forosh1.code1, factor_forosh1.code2, factor_forosh1.sharh,   factor_forosh1.darsad, factor_forosh1.tachphiph, factor_forosh1.sanad, factor_forosh2.r, factor_forosh2.code_k, factor_forosh2.code_a, factor_forosh2.name_a,    factor_forosh2.tadad, factor_forosh2.mablag_v, factor_forosh2.mablag_k, factor_forosh2.name_k, factor_forosh2.vahad, factor_forosh2.code_k_g, factor_forosh2.code_k_k,  6 AS Expr1, '' AS Expr2, factor_forosh2.bahay_tamshode FROM            factor_forosh1 INNER JOIN  factor_forosh2 ON factor_forosh1.salmali = factor_forosh2.salmali AND factor_forosh1.code_f_f = factor_forosh2.code_f_f UNION SELECT        factor_b_kharid1.salmali, factor_b_kharid1.code_f_b, factor_b_kharid1.date, factor_b_kharid1.nagde, factor_b_kharid1.code_k, factor_b_kharid1.code_m, factor_b_kharid1.sharh,     factor_b_kharid1.darsad, factor_b_kharid1.tachphiph, factor_b_kharid1.sh_sanad, factor_b_kharid2.r, factor_b_kharid2.code_k AS Expr1, factor_b_kharid2.code_a,    factor_b_kharid2.name_a, factor_b_kharid2.tadad, factor_b_kharid2.mablag_v, factor_b_kharid2.mablag_k, factor_b_kharid2.name_k, factor_b_kharid2.vahad,   factor_b_kharid2.code_k_g, factor_b_kharid2.code_k_k, 7 AS Expr2, '' AS Expr3, '0' AS Expr4 FROM            factor_b_kharid1 INNER JOIN factor_b_kharid2 ON factor_b_kharid1.salmali = factor_b_kharid2.salmali AND factor_b_kharid1.code_f_b = factor_b_kharid2.code_f_b UNION SELECT        TOP (100) PERCENT havala_masraf_dakhali1.salmali, havala_masraf_dakhali1.code_h, havala_masraf_dakhali1.date, 'false' AS Expr1, havala_masraf_dakhali1.code_k,   havala_masraf_dakhali1.code_m, havala_masraf_dakhali1.sharh, 0 AS a, 0 AS b, havala_masraf_dakhali1.sanad, havala_masraf_dakhali2.r, havala_masraf_dakhali2.code_k AS Expr2,    havala_masraf_dakhali2.code_a, havala_masraf_dakhali2.name_a, havala_masraf_dakhali2.tadad, havala_masraf_dakhali2.mablag_v, havala_masraf_dakhali2.mablag_k,   havala_masraf_dakhali2.name_k, havala_masraf_dakhali2.vahad, havala_masraf_dakhali2.code_k_g, havala_masraf_dakhali2.code_k_k, 9 AS Expr3, '' AS Expr4, '0' AS Expr5 FROM            havala_masraf_dakhali1 INNER JOIN    havala_masraf_dakhali2 ON havala_masraf_dakhali1.salmali = havala_masraf_dakhali2.salmali AND havala_masraf_dakhali1.code_h = havala_masraf_dakhali2.code_h UNION SELECT        salmali, code_g, date, 'false' AS Expr1, 0 AS Expr2, 0 AS Expr3, '' AS Expr4, 0 AS Expr6, 0 AS Expr11, 0 AS Expr9, r, code_k, code_a, name, tadad, mab_v AS Expr10, mab_k AS Expr12, name2, vahad,   code_g_k, code_m_k, 2 AS Expr5, '' AS Expr7, '0' AS Expr8 FROM            g_anbar WHERE        (noe = 'a') UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, name_a AS Expr5, tadad, mab_v, mab_k, name_k, vahad, code_k_k, code_m_k,  10 AS Expr6, '' AS Expr7, '0' AS Expr8 FROM            havale_a WHERE        (noe = 'a') UNION SELECT        salmali, code_g, date, 'false' AS Expr1, 0 AS Expr2, 0 AS Expr3, '' AS Expr4, 0 AS Expr6, 0 AS Expr11, 0 AS Expr12, r, code_k, code_a, name, tadad, 0 AS Expr10, 0 AS Expr9, name2, vahad, code_g_k,   code_m_k, 15 AS Expr5, '' AS Expr7, '0' AS Expr8 FROM            g_anbar_m UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, '' AS Expr5, tadad, 0 AS Expr9, 0 AS Expr10, name_k, vahad, code_k_k,   code_m_k, 16 AS Expr6, '' AS Expr7, '0' AS Expr8 FROM            havale_a_m UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, 0 AS Expr10, 0 AS Expr5, name_k, vahad, code_k_g, code_k_k, 17 AS Expr2, '' AS Expr3,    '0' AS Expr4 FROM            mojode_aval_dore_m", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("CREATE VIEW [dbo].[kardaks_Amval] AS SELECT        factor_kharid1.salmali, factor_kharid1.code_f, factor_kharid1.date, factor_kharid1.nagde, factor_kharid1.code_k, factor_kharid1.code_m, factor_kharid1.sharh,   factor_kharid1.darsad, factor_kharid1.tachphiph, factor_kharid1.sh_sanad, factor_kharid2.r, factor_kharid2.code_k AS Expr1, factor_kharid2.code_a, factor_kharid2.name_a,    factor_kharid2.tadad, factor_kharid2.mablag_vahad - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_vahad AS mablag_vahad,   factor_kharid2.mablag_kol - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_kol AS mablag_kol, factor_kharid2.name_k, factor_kharid2.vahad_k,   factor_kharid2.code_k_g, factor_kharid2.code_k_k, 3 AS Expr2, '' AS Expr3, '0' AS Expr4,'0' as  sh_amval FROM            factor_kharid1 INNER JOIN   factor_kharid2 ON factor_kharid1.salmali = factor_kharid2.salmali AND factor_kharid1.code_f = factor_kharid2.code_f UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 20 AS Expr2, '' AS Expr3,    '0' AS Expr4, sh_amval FROM            mojode_aval_dore_amval UNION SELECT        salmali, code_g, date, 'false' AS Expr1, 0 AS Expr2, 0 AS Expr3, '' AS Expr4, 0 AS Expr6, 0 AS Expr11, 0 AS Expr9, r, code_k, code_a, name, tadad, mab_v AS Expr10, mab_k AS Expr12, name2, vahad,       code_g_k, code_m_k, 22 AS Expr5, '' AS Expr7, '0' AS Expr8, sh_amval FROM            g_anbar WHERE        (noe = 'b') UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, '' AS Expr5, tadad, mab_v, mab_k, name_k, vahad, code_k_k, code_m_k,    23 AS Expr6, '' AS Expr7, '0' AS Expr8, sh_amval FROM            havale_a WHERE        (noe = 'b') UNION SELECT        salmali, code_f, date_f, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, code_k, code_a, name_a, '1' AS Expr5, mab, mab AS Expr6, name2, vahad, code_g_k, code_m_k,     24 AS Expr2, '' AS Expr3, '0' AS Expr7, sh_amval FROM            forosh_amval_showfu('" & Classfrm.code_dy & "') WHERE        (sh_amval NOT IN     (SELECT        sh_amval       FROM            havale_a2))", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("CREATE VIEW [dbo].[kardaks_AmvalVahed] AS SELECT        factor_kharid1.salmali, factor_kharid1.code_f, factor_kharid1.date, factor_kharid1.nagde, factor_kharid1.code_k, factor_kharid1.code_m, factor_kharid1.sharh,      factor_kharid1.darsad, factor_kharid1.tachphiph, factor_kharid1.sh_sanad, factor_kharid2.r, factor_kharid2.code_k AS Expr1, factor_kharid2.code_a, factor_kharid2.name_a,    factor_kharid2.tadad, factor_kharid2.mablag_vahad - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_vahad AS mablag_vahad,     factor_kharid2.mablag_kol - factor_kharid1.tachphiph / factor_kharid1.sum_kol * factor_kharid2.mablag_kol AS mablag_kol, factor_kharid2.name_k, factor_kharid2.vahad_k,   factor_kharid2.code_k_g, factor_kharid2.code_k_k, 3 AS Expr2, '' AS Expr3, '0' AS Expr4, '0' AS sh_amval, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t FROM            factor_kharid1 INNER JOIN   factor_kharid2 ON factor_kharid1.salmali = factor_kharid2.salmali AND factor_kharid1.code_f = factor_kharid2.code_f UNION SELECT        salmali, code, date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, r, code_k, code_a, name_a, tadad, mablag_v, mablag_k, name_k, vahad, code_k_g, code_k_k, 30 AS Expr2, '' AS Expr3,    '0' AS Expr4, sh_amval, code_k_m, code_m_m, code_k_t, code_m_t FROM            mojode_aval_dore_amval_vahedha UNION SELECT        salmali, code_h, date, 'false' AS Expr1, code_k_m, code_m_m, sharh, 0 AS Expr2, 0 AS Expr3, 0 AS Expr4, r, code_h_k, code_a, '' AS Expr5, tadad, mab_v, mab_k, name_k, vahad, code_k_k, code_m_k,    31 AS Expr6, '' AS Expr7, '0' AS Expr8, sh_amval, code_k_m, code_m_m, code_k_t, code_m_t FROM            havale_a WHERE        (noe = 'b') UNION SELECT        salmali, code_f, date_f, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, code_k, code_a, name_a, '1' AS Expr5, mab, mab AS Expr6, name2, vahad, code_g_k, code_m_k,   33 AS Expr2, '' AS Expr3, '0' AS Expr7, sh_amval, code_k_m, code_m_m, code_k_t, code_m_t FROM            forosh_amval_showfu('" & Classfrm.code_dy & "') WHERE        code_k_m > 0 union SELECT        entagal_amval_show.salmali, entagal_amval_show.Id, entagal_amval_show.Date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, entagal_amval_show.code_h_k,      entagal_amval_anbar.code_a, entagal_amval_anbar.name_a, '1' AS Expr5, entagal_amval_show.mab_v, entagal_amval_anbar.mab_v AS Expr6, entagal_amval_anbar.name_k,     entagal_amval_show.vahad, entagal_amval_show.code_k_k, entagal_amval_show.code_m_k, 34 AS Expr2, '' AS Expr3, '0' AS Expr7, entagal_amval_anbar.sh_amval,   entagal_amval_show.CodeKMabda AS Expr8, entagal_amval_show.CodeMMabda AS Expr9,entagal_amval_show.CodeKTahvilgirande, entagal_amval_show.CodeMTahvilgirande FROM            entagal_amval_show INNER JOIN    entagal_amval_anbar ON entagal_amval_show.IdAmval = entagal_amval_anbar.sh_amval AND entagal_amval_show.code_k_k = entagal_amval_anbar.code_k_k AND   entagal_amval_show.code_m_k = entagal_amval_anbar.code_m_k union SELECT        entagal_amval_show.salmali, entagal_amval_show.Id, entagal_amval_show.Date, 'false' AS Expr1, 0 AS a, 0 AS b, ' ' AS c, ' ' AS d, 0 AS e, 0 AS f, '0' AS Expr4, entagal_amval_show.code_h_k,      entagal_amval_anbar.code_a, entagal_amval_anbar.name_a, '1' AS Expr5, entagal_amval_show.mab_v, entagal_amval_anbar.mab_v AS Expr6, entagal_amval_anbar.name_k,    entagal_amval_show.vahad, entagal_amval_show.code_k_k, entagal_amval_show.code_m_k, 32 AS Expr2, '' AS Expr3, '0' AS Expr7, entagal_amval_anbar.sh_amval,    entagal_amval_show.CodeKMagsad AS Expr8, entagal_amval_show.CodeMMagsad AS Expr9,entagal_amval_show.CodeKTahvilgirande, entagal_amval_show.CodeMTahvilgirande FROM            entagal_amval_show INNER JOIN  entagal_amval_anbar ON entagal_amval_show.IdAmval = entagal_amval_anbar.sh_amval AND entagal_amval_show.code_k_k = entagal_amval_anbar.code_k_k AND    entagal_amval_show.code_m_k = entagal_amval_anbar.code_m_k", ClsFunction.DataType.DataTable)
                ' DarkastKar1 is keyed on salmali, code_a and code_g; DarkastKar2 adds r, so each
                ' line is one row per header and r.
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[DarkastKar1]([salmali] [int] NOT NULL,[code_a] [int] NOT NULL,[code_g] [int] NOT NULL,[date] [char](10) NULL,[sabt] [int] NULL,[falag] [char](1) NULL,[code_kf] [int] NULL,[code_mf] [int] NULL,[sharh] [nvarchar](50) NULL, CONSTRAINT [PK_DarkastKar1] PRIMARY KEY CLUSTERED ([salmali] ASC,[code_a] ASC,[code_g] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[DarkastKar2]([salmali] [int] NOT NULL,[code_a] [int] NOT NULL,[code_g] [int] NOT NULL,[r] [int] NOT NULL,[code_k] [int] NULL,[code_g_k] [int] NULL,[code_m_k] [int] NULL,[tadad] [float] NULL,[tozihat] [nvarchar](200) NULL,CONSTRAINT [PK_DarkastKar2] PRIMARY KEY CLUSTERED ([salmali] ASC,[code_a] ASC,[code_g] ASC,[r] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ALTER TABLE [dbo].[DarkastKar2] ADD  CONSTRAINT [DF_DarkastKar2_tozihat]  DEFAULT ('') FOR [tozihat]", ClsFunction.DataType.DataTable)
                ' mab_v is added after the CREATE rather than declared in it, as decimal(18, 5)
                ' defaulting to 0; the DarkastKar view multiplies it by tadad.
                objDbfunctions.FunQry(" ALTER TABLE DarkastKar2  ADD   mab_v  decimal(18, 5) NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' The DarkastKar view rounds the line value to whole units: mab_v 2.5 and tadad 3
                ' give 7.5, which round(…, 0) makes 8. GROUP BY over every selected column
                ' collapses duplicate rows produced by the joins. After the gated block the view
                ' is created and redefined again, adding ShAndikator, DateAndikator and the Code
                ' columns.
                objDbfunctions.FunQry("CREATE VIEW [dbo].[DarkastKar] AS SELECT        DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,    DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastKar1.code_kf,   DarkastKar1.code_mf, hasab_moein.name2 AS name_f, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.mab_v, round (DarkastKar2.mab_v* DarkastKar2.tadad ,0) as mab_k   FROM            hasab_moein RIGHT OUTER JOIN    DarkastKar1 ON hasab_moein.salmali = DarkastKar1.salmali AND hasab_moein.code1 = DarkastKar1.code_kf AND hasab_moein.code2 = DarkastKar1.code_mf LEFT OUTER JOIN       kala RIGHT OUTER JOIN   DarkastKar2 ON kala.code1 = DarkastKar2.code_g_k AND kala.code2 = DarkastKar2.code_m_k AND kala.salmali = DarkastKar2.salmali LEFT OUTER JOIN   anbar ON DarkastKar2.code_a = anbar.code AND DarkastKar2.salmali = anbar.salmali ON DarkastKar1.salmali = DarkastKar2.salmali AND     DarkastKar1.code_a = DarkastKar2.code_a AND DarkastKar1.code_g = DarkastKar2.code_g GROUP BY DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,     DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, DarkastKar1.code_kf, DarkastKar1.code_mf,      hasab_moein.name2, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.tozihat,DarkastKar2.mab_v", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" alter VIEW [dbo].[DarkastKar] AS SELECT        DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,    DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastKar1.code_kf,   DarkastKar1.code_mf, hasab_moein.name2 AS name_f, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.mab_v, round (DarkastKar2.mab_v* DarkastKar2.tadad ,0) as mab_k   FROM            hasab_moein RIGHT OUTER JOIN    DarkastKar1 ON hasab_moein.salmali = DarkastKar1.salmali AND hasab_moein.code1 = DarkastKar1.code_kf AND hasab_moein.code2 = DarkastKar1.code_mf LEFT OUTER JOIN       kala RIGHT OUTER JOIN   DarkastKar2 ON kala.code1 = DarkastKar2.code_g_k AND kala.code2 = DarkastKar2.code_m_k AND kala.salmali = DarkastKar2.salmali LEFT OUTER JOIN   anbar ON DarkastKar2.code_a = anbar.code AND DarkastKar2.salmali = anbar.salmali ON DarkastKar1.salmali = DarkastKar2.salmali AND     DarkastKar1.code_a = DarkastKar2.code_a AND DarkastKar1.code_g = DarkastKar2.code_g GROUP BY DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,     DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, DarkastKar1.code_kf, DarkastKar1.code_mf,      hasab_moein.name2, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.mab_v ", ClsFunction.DataType.DataTable)
                ' khadamat on groh_kala is one of the two group flags the kala1 view exposes.
                objDbfunctions.FunQry(" ALTER TABLE groh_kala  ADD   khadamat  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   CopyMabHavale  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' DarkastAnbar1 has the same key as DarkastKar1 plus Code1D and Code2D; Code1M and
                ' Code2M are added further down as NOT NULL integers.
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[DarkastAnbar1]([salmali] [int] NOT NULL,[code_a] [int] NOT NULL,[code_g] [int] NOT NULL,[date] [char](10) NULL,[Code1D] [int] NULL,[Code2D] [int] NULL,[sabt] [int] NULL,[falag] [char](1) NULL,[code_kf] [int] NULL,[code_mf] [int] NULL,[sharh] [nvarchar](50) NULL, CONSTRAINT [PK_DarkastAnbar1] PRIMARY KEY CLUSTERED ([salmali] ASC,[code_a] ASC,[code_g] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE DarkastAnbar1  ADD   ShAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE DarkastAnbar1  ADD   DateAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE DarkastAnbar1  ADD   DateAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" CREATE TABLE [dbo].[DarkastAnbar2]([salmali] [int] NOT NULL,[code_a] [int] NOT NULL,[code_g] [int] NOT NULL,[r] [int] NOT NULL,[code_k] [int] NULL,[code_g_k] [int] NULL,[code_m_k] [int] NULL,[tadad] [float] NULL,[tozihat] [nvarchar](200) NULL,CONSTRAINT [PK_DarkastAnbar2] PRIMARY KEY CLUSTERED ([salmali] ASC,[code_a] ASC,[code_g] ASC,[r] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ALTER TABLE [dbo].[DarkastAnbar2] ADD  CONSTRAINT [DF_DarkastAnbar2_tozihat]  DEFAULT ('') FOR [tozihat]", ClsFunction.DataType.DataTable)

                ' The DarkastAnbar view has the same join shape as DarkastKar: hasab_moein names
                ' the kf/mf account, kala names the item and anbar names the warehouse. GROUP BY
                ' over every column removes duplicates. It carries Code1D and Code2D but no line
                ' amount.
                objDbfunctions.FunQry(" CREATE VIEW [dbo].[DarkastAnbar] AS SELECT        DarkastAnbar1.salmali, DarkastAnbar1.code_a, anbar.name, DarkastAnbar1.code_g, DarkastAnbar1.date, DarkastAnbar2.r, DarkastAnbar2.code_k, DarkastAnbar2.code_g_k,    DarkastAnbar2.code_m_k, kala.name2, DarkastAnbar2.tadad, DarkastAnbar1.sabt, kala.vahad, DarkastAnbar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastAnbar1.code_kf,   DarkastAnbar1.code_mf, hasab_moein.name2 AS name_f, hasab_moein.code_h, DarkastAnbar1.sharh, DarkastAnbar2.tozihat    , DarkastAnbar1.Code1D,   DarkastAnbar1.Code2D  FROM            hasab_moein RIGHT OUTER JOIN    DarkastAnbar1 ON hasab_moein.salmali = DarkastAnbar1.salmali AND hasab_moein.code1 = DarkastAnbar1.code_kf AND hasab_moein.code2 = DarkastAnbar1.code_mf LEFT OUTER JOIN       kala RIGHT OUTER JOIN   DarkastAnbar2 ON kala.code1 = DarkastAnbar2.code_g_k AND kala.code2 = DarkastAnbar2.code_m_k AND kala.salmali = DarkastAnbar2.salmali LEFT OUTER JOIN   anbar ON DarkastAnbar2.code_a = anbar.code AND DarkastAnbar2.salmali = anbar.salmali ON DarkastAnbar1.salmali = DarkastAnbar2.salmali AND     DarkastAnbar1.code_a = DarkastAnbar2.code_a AND DarkastAnbar1.code_g = DarkastAnbar2.code_g GROUP BY DarkastAnbar1.salmali, DarkastAnbar1.code_a, anbar.name, DarkastAnbar1.code_g, DarkastAnbar1.date, DarkastAnbar2.r, DarkastAnbar2.code_k, DarkastAnbar2.code_g_k,     DarkastAnbar2.code_m_k, kala.name2, DarkastAnbar2.tadad, DarkastAnbar1.sabt, kala.vahad, DarkastAnbar1.falag, DarkastAnbar1.code_kf, DarkastAnbar1.code_mf,      hasab_moein.name2, hasab_moein.code_h, DarkastAnbar1.sharh, DarkastAnbar2.tozihat, DarkastAnbar1.Code1D,   DarkastAnbar1.Code2D", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore_amval_vahedha  ADD   DateTahvil  [nvarchar](10) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                ' DEFAULT('0') on an int column is converted to the number 0 when the column is
                ' added, so existing rows read 0.
                objDbfunctions.FunQry(" ALTER TABLE DarkastAnbar1  ADD   Code1M  [int] NOT NULL DEFAULT('0') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE DarkastAnbar1  ADD   Code2M  [int] NOT NULL DEFAULT('0') ", ClsFunction.DataType.DataTable)
                ' Darkhastkharid1 receives one group of integer columns with suffix 1.
                ' Darkhastkharid2 below receives four numbered groups plus code_h1 to code_h4. All
                ' get defaults, and the final Darkhastkharid view selects only the Darkhastkharid2
                ' ones.
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   g1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   k1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   m1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   t11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   t21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   v11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   v21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   m11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   m21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   m31  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' Each numbered group on Darkhastkharid2 has the same ten columns: g, k, m, t1,
                ' t2, v1, v2, m1, m2 and m3, each with the group number appended. The view set
                ' after the gated block lists all of them by name, so its ALTER succeeds only once
                ' every one exists.
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   g1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   k1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m1  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m11  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m21  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m31  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   g2  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   k2  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m2  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t12  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t22  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v12  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v22  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m12  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m22  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m32  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   g3  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   k3  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m3  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t13  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t23  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v13  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v23  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m13  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m23  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m33  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   g4  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   k4  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m4  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t14  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   t24  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v14  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   v24  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m14  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m24  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   m34  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   code_h1  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   code_h2  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   code_h3  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid2  ADD   code_h4  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)


            End If
            ' This statement comes after End If, so it is attempted on every pass that reaches
            ' this point without an earlier exception, whether or not the gated block ran.
            objDbfunctions.FunQry(" ALTER TABLE TahavolAmval  ADD   sabt  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
        ' From here on the statements are outside any Try, so if FunQry throws on any of them, the
        ' rest of the handler, including the window setup and the menu rights, does not run.
        objDbfunctions.FunQry(" ALTER TABLE TahavolAmval  ADD   salmali  [int] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        ' Sets the final Darkhastkharid definition: header and line columns, the four numbered
        ' column groups and code_h1 to code_h4 from Darkhastkharid2. ALTER VIEW replaces the whole
        ' definition, so once this succeeds, the earlier ALTERs no longer describe what the view
        ' returns. It succeeds only when every listed column exists.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[Darkhastkharid] AS SELECT        dbo.Darkhastkharid1.salmali, dbo.Darkhastkharid1.code_g, dbo.Darkhastkharid1.date, dbo.Darkhastkharid2.r, dbo.Darkhastkharid2.code_k, dbo.Darkhastkharid2.code_g_k, dbo.Darkhastkharid2.code_m_k,     dbo.kala.name2, dbo.Darkhastkharid2.tadad, dbo.Darkhastkharid2.mab_v, dbo.Darkhastkharid1.sabt, dbo.kala.vahad, dbo.Darkhastkharid1.falag,      dbo.Darkhastkharid2.mab_v * dbo.Darkhastkharid2.tadad AS mab_k, dbo.Darkhastkharid1.Sharh, dbo.Darkhastkharid2.Moshakhasat, dbo.Darkhastkharid2.Tozihat, dbo.Darkhastkharid1.Code1D,     dbo.Darkhastkharid1.Code2D, dbo.Darkhastkharid1.Code1M, dbo.Darkhastkharid1.Code2M, dbo.Darkhastkharid1.ShAndikator, dbo.Darkhastkharid1.DateAndikator, dbo.Darkhastkharid2.g1,     dbo.Darkhastkharid2.k1, dbo.Darkhastkharid2.m1, dbo.Darkhastkharid2.t11, dbo.Darkhastkharid2.t21, dbo.Darkhastkharid2.v11, dbo.Darkhastkharid2.v21, dbo.Darkhastkharid2.g2, dbo.Darkhastkharid2.k2,     dbo.Darkhastkharid2.m2, dbo.Darkhastkharid2.t12, dbo.Darkhastkharid2.t22, dbo.Darkhastkharid2.v12, dbo.Darkhastkharid2.v22, dbo.Darkhastkharid2.g3, dbo.Darkhastkharid2.k3, dbo.Darkhastkharid2.m3,    dbo.Darkhastkharid2.t13, dbo.Darkhastkharid2.t23, dbo.Darkhastkharid2.v13, dbo.Darkhastkharid2.v23, dbo.Darkhastkharid2.g4, dbo.Darkhastkharid2.k4, dbo.Darkhastkharid2.m4, dbo.Darkhastkharid2.t14,        dbo.Darkhastkharid2.t24, dbo.Darkhastkharid2.v14, dbo.Darkhastkharid2.v24, dbo.Darkhastkharid2.code_h1, dbo.Darkhastkharid2.code_h2, dbo.Darkhastkharid2.code_h3, dbo.Darkhastkharid2.code_h4, dbo.Darkhastkharid2.m11, dbo.Darkhastkharid2.m21, dbo.Darkhastkharid2.m31, dbo.Darkhastkharid2.m12, dbo.Darkhastkharid2.m22, dbo.Darkhastkharid2.m32, dbo.Darkhastkharid2.m13,    dbo.Darkhastkharid2.m23, dbo.Darkhastkharid2.m33, dbo.Darkhastkharid2.m14, dbo.Darkhastkharid2.m24, dbo.Darkhastkharid2.m34  FROM            dbo.Darkhastkharid1 LEFT OUTER JOIN     dbo.Darkhastkharid2 ON dbo.Darkhastkharid1.salmali = dbo.Darkhastkharid2.salmali AND dbo.Darkhastkharid1.code_g = dbo.Darkhastkharid2.code_g LEFT OUTER JOIN    dbo.kala ON dbo.Darkhastkharid2.code_g_k = dbo.kala.code1 AND dbo.Darkhastkharid2.code_m_k = dbo.kala.code2 AND dbo.Darkhastkharid2.salmali = dbo.kala.salmali", ClsFunction.DataType.DataTable)
        ' daftar_amvalAsli wraps daftar_amval and overrides two columns from TahavolAmval. For
        ' each row, code_m_t becomes kb from the TahavolAmval row with the same sh_amval and the
        ' highest Id; rows with Id 3 (kb 12) and Id 7 (kb 15) give 15. name_t comes from the
        ' highest-Id TahavolAmval row whose gb, kb and salmali match a hasab_moein row. ISNULL
        ' keeps daftar_amval's own value when no such row exists.
        Dim f As String = " CREATE VIEW [dbo].[daftar_amvalAsli]"
        f &= " AS"
        f &= " SELECT        salmali, code_a, name_a, code_g, date_g, code_k, code_g_k, code_m_k, name_k, tadad_g, mab_v_g, sh_darkhast, code_h, date_h, tadad_h, mab_v_h, sath, code_m_m, name_m, ISNULL"
        f &= " ((SELECT        TOP (1) kb"
        f &= "     FROM            dbo.TahavolAmval"
        f &= "    WHERE        (dbo.daftar_amval.sh_amval = sh_amval)"
        f &= "    ORDER BY Id DESC), code_m_t) AS code_m_t, ISNULL"
        f &= "  ((SELECT        TOP (1) dbo.hasab_moein.name2"
        f &= "    FROM            dbo.TahavolAmval AS TahavolAmval_1 INNER JOIN"
        f &= "                dbo.hasab_moein ON TahavolAmval_1.gb = dbo.hasab_moein.code1 AND TahavolAmval_1.kb = dbo.hasab_moein.code2 AND TahavolAmval_1.salmali = dbo.hasab_moein.salmali    WHERE        (dbo.daftar_amval.sh_amval = sh_amval) "
        f &= "     ORDER BY TahavolAmval_1.Id DESC), name_t) AS name_t, sh_amval, noe, code_f, date_f, sh_soratjalase, mab, mojode"
        f &= " FROM            dbo.daftar_amval"
        ' CREATE VIEW fails once daftar_amvalAsli exists; this Try keeps that failure, or any
        ' other from this statement, from ending the handler.
        Try
            objDbfunctions.FunQry(f, ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
        ' Adds the columns that the DarkastKar ALTER a few statements down selects and groups by;
        ' that ALTER needs them in place.
        objDbfunctions.FunQry(" ALTER TABLE DarkastKar1  ADD   ShAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DarkastKar1  ADD   DateAndikator  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DarkastKar1  ADD   Code1D  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DarkastKar1  ADD   Code2D  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DarkastKar1  ADD   Code1M   [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE DarkastKar1  ADD   Code2M   [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        ' The sh_amval view lists items from two sources, tagging g_anbar rows of noe 'b' with 'g'
        ' and mojode_aval_dore_amval rows with 'm'. The second branch lines up code, code_k_g and
        ' code_k_k with code_g, code_g_k and code_m_k by position.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[sh_amval] AS SELECT        code_a, code_g, code_k, code_g_k, code_m_k, name2, sh_amval, 'g' AS noe, vahad, mab_v, date,salmali FROM            dbo.g_anbar WHERE        (noe = 'b') UNION SELECT        code_a, code, code_k, code_k_g, code_k_k, name_k, sh_amval, 'm' AS Expr1, vahad, mablag_v, date,salmali FROM            dbo.mojode_aval_dore_amval ", ClsFunction.DataType.DataTable)

        ' Same CREATE-then-ALTER pair as inside the gated block, issued again outside it, so a
        ' database that skipped the block still gets DarkastKar. This version has ShAndikator,
        ' DateAndikator and Code1D to Code2M in both the SELECT and the GROUP BY.
        objDbfunctions.FunQry("CREATE VIEW [dbo].[DarkastKar] AS SELECT        DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,    DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastKar1.code_kf,   DarkastKar1.code_mf, hasab_moein.name2 AS name_f, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.mab_v, round (DarkastKar2.mab_v* DarkastKar2.tadad ,0) as mab_k   FROM            hasab_moein RIGHT OUTER JOIN    DarkastKar1 ON hasab_moein.salmali = DarkastKar1.salmali AND hasab_moein.code1 = DarkastKar1.code_kf AND hasab_moein.code2 = DarkastKar1.code_mf LEFT OUTER JOIN       kala RIGHT OUTER JOIN   DarkastKar2 ON kala.code1 = DarkastKar2.code_g_k AND kala.code2 = DarkastKar2.code_m_k AND kala.salmali = DarkastKar2.salmali LEFT OUTER JOIN   anbar ON DarkastKar2.code_a = anbar.code AND DarkastKar2.salmali = anbar.salmali ON DarkastKar1.salmali = DarkastKar2.salmali AND     DarkastKar1.code_a = DarkastKar2.code_a AND DarkastKar1.code_g = DarkastKar2.code_g GROUP BY DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,     DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, DarkastKar1.code_kf, DarkastKar1.code_mf,      hasab_moein.name2, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.tozihat,DarkastKar2.mab_v", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" alter VIEW [dbo].[DarkastKar] AS SELECT        DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,    DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastKar1.code_kf,   DarkastKar1.code_mf, hasab_moein.name2 AS name_f, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.mab_v, round (DarkastKar2.mab_v* DarkastKar2.tadad ,0) as mab_k,  DarkastKar1.ShAndikator, DarkastKar1.DateAndikator  ,DarkastKar1.Code1D,DarkastKar1.Code2D,DarkastKar1.Code1M,DarkastKar1.Code2M  FROM            hasab_moein RIGHT OUTER JOIN    DarkastKar1 ON hasab_moein.salmali = DarkastKar1.salmali AND hasab_moein.code1 = DarkastKar1.code_kf AND hasab_moein.code2 = DarkastKar1.code_mf LEFT OUTER JOIN       kala RIGHT OUTER JOIN   DarkastKar2 ON kala.code1 = DarkastKar2.code_g_k AND kala.code2 = DarkastKar2.code_m_k AND kala.salmali = DarkastKar2.salmali LEFT OUTER JOIN   anbar ON DarkastKar2.code_a = anbar.code AND DarkastKar2.salmali = anbar.salmali ON DarkastKar1.salmali = DarkastKar2.salmali AND     DarkastKar1.code_a = DarkastKar2.code_a AND DarkastKar1.code_g = DarkastKar2.code_g GROUP BY DarkastKar1.salmali, DarkastKar1.code_a, anbar.name, DarkastKar1.code_g, DarkastKar1.date, DarkastKar2.r, DarkastKar2.code_k, DarkastKar2.code_g_k,     DarkastKar2.code_m_k, kala.name2, DarkastKar2.tadad, DarkastKar1.sabt, kala.vahad, DarkastKar1.falag, DarkastKar1.code_kf, DarkastKar1.code_mf,      hasab_moein.name2, hasab_moein.code_h, DarkastKar1.sharh, DarkastKar2.tozihat,DarkastKar2.mab_v ,  DarkastKar1.ShAndikator, DarkastKar1.DateAndikator ,DarkastKar1.Code1D,DarkastKar1.Code2D,DarkastKar1.Code1M,DarkastKar1.Code2M  ", ClsFunction.DataType.DataTable)

        ' Copies the vorod row with code '1' into a new row with code '110', a fixed name, and the
        ' same ramze and rights. The NOT EXISTS test makes it run only while no '110' row exists,
        ' so later runs insert nothing. INSERT without a column list fills vorod by position, so
        ' the SELECT order must match vorod's column order exactly.
        objDbfunctions.FunQry(" insert into vorod  SELECT  N'مدیر سیستم' as  name, ramze,'110' as  code, arm, shercat, sal_mali, anbar, vahed, kala, hasab, tarif_karbar, takhir_ramz, tahia_poshtiban, bazyabi_poshtiban, bazkardan_gofl, gabz_riali, havale_riali, entagal_anbar, gabz_amval,                     havale_amval, forosh_amval, mojode_aval, kardaks, gozaresh_anbardari, daftar_anbar, daftar_amval, mojode_a_d_a, mojode_a_d_a_v, entagalamval, Flag, DarkhastKar, DarKastKharid, DarkhastKala  FROM            vorod  where  code='1' and not exists (select * from vorod where code='110') ", ClsFunction.DataType.DataTable)
        ' The two date-order views are created once, above, when TahavolAmval is first set up; a
        ' database made before they compared the warehouse with itself gets the corrected ones here.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[chek_GabzAnbar] AS SELECT        code_g, date, salmali, noe, code_a FROM            dbo.g_anbar1 AS b WHERE        (date >   (SELECT        MIN(date) AS Expr1  FROM            dbo.g_anbar1 AS a   WHERE        (code_a = b.code_a) AND (noe = b.noe) AND (salmali = b.salmali) AND (code_g > b.code_g)))", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("ALTER VIEW [dbo].[chek_HavaleAnbar] AS SELECT        code_h, date, salmali, noe, code_a FROM            dbo.havale_a1 AS b WHERE        (date >    (SELECT        MIN(date) AS Expr1   FROM            dbo.havale_a1 AS a  WHERE        (code_a = b.code_a) AND (noe = b.noe) AND (salmali = b.salmali) AND (code_h > b.code_h)))", ClsFunction.DataType.DataTable)
        ' sh_amval_vahedha is the sh_amval union plus a third branch from
        ' mojode_aval_dore_amval_vahedha, also tagged 'm'.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[sh_amval_vahedha] AS SELECT        code_a, code_g, code_k, code_g_k, code_m_k, name2, sh_amval, 'g' AS noe, vahad, mab_v, date,salmali FROM            dbo.g_anbar WHERE        (noe = 'b') UNION SELECT        code_a, code, code_k, code_k_g, code_k_k, name_k, sh_amval, 'm' AS Expr1, vahad, mablag_v, date,salmali FROM            dbo.mojode_aval_dore_amval UNION SELECT        code_a, code, code_k, code_k_g, code_k_k, name_k, sh_amval, 'm' AS Expr1, vahad, mablag_v, date,salmali FROM            dbo.mojode_aval_dore_amval_vahedha", ClsFunction.DataType.DataTable)
        ' Removes the primary keys of forosh_amval, entagal_amval1 and entagal_amval2; from then
        ' on these tables accept rows with repeated values in the former key columns.
        objDbfunctions.FunQry("ALTER TABLE forosh_amval  DROP CONSTRAINT PK_forosh_amval", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("ALTER TABLE entagal_amval1  DROP CONSTRAINT PK_entagal_amval1", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("ALTER TABLE entagal_amval2  DROP CONSTRAINT PK_entagal_amval2", ClsFunction.DataType.DataTable)
        ' Adds code_dy to the document, opening, transfer and sale tables, NOT NULL with a
        ' default, so existing rows get the default. The functions and views below join these
        ' tables to each other on code_dy.
        objDbfunctions.FunQry(" ALTER TABLE g_anbar1  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE g_anbar2  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE havale_a1  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE havale_a2  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE mablag_kala  ALTER COLUMN   name_k  [nvarchar](200) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE mablag_kala  ALTER COLUMN   vahad_k  [nvarchar](200) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore_amval  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE mojode_aval_dore_amval_vahedha  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE entagal_amval1  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE entagal_amval2  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE forosh_amval  ADD   code_dy  [nvarchar](50) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        ' Backfills code_dy from sal_mali. A row whose salmali equals a sal_mali.code takes that
        ' row's code_dy, and ISNULL keeps the current value when nothing matches. Only rows still
        ' holding the column default are touched, so rows with any other value stay as they are.
        ' Example: a g_anbar1 row with salmali 3, and a sal_mali row with code 3 holding X, ends
        ' with X. TOP(1) without ORDER BY leaves the choice to the server if several sal_mali rows
        ' share a code.
        objDbfunctions.FunQry("update forosh_amval set code_dy =isnull((select top(1) code_dy from  sal_mali where  forosh_amval.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update g_anbar1 set code_dy =isnull((select top(1) code_dy from  sal_mali where  g_anbar1.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update g_anbar2 set code_dy =isnull((select top(1) code_dy from  sal_mali where  g_anbar2.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update havale_a1 set code_dy =isnull((select top(1) code_dy from  sal_mali where  havale_a1.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update havale_a2 set code_dy =isnull((select top(1) code_dy from  sal_mali where  havale_a2.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update mojode_aval_dore_amval set code_dy =isnull((select top(1) code_dy from  sal_mali where  mojode_aval_dore_amval.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update mojode_aval_dore_amval_vahedha set code_dy =isnull((select top(1) code_dy from  sal_mali where  mojode_aval_dore_amval_vahedha.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update entagal_amval1 set code_dy =isnull((select top(1) code_dy from  sal_mali where  entagal_amval1.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update entagal_amval2 set code_dy =isnull((select top(1) code_dy from  sal_mali where  entagal_amval2.salmali=code),code_dy)  where code_dy=''", ClsFunction.DataType.DataTable)

        ' The g_anbar view joins each g_anbar1 header to its g_anbar2 lines on noe, salmali,
        ' code_a and code_g, then to kala and anbar. code_h is a havale_a2 code_h whose sh_gabz,
        ' warehouse and item codes match the line; TOP (1) without ORDER BY leaves the pick to the
        ' server when several match. The WHERE on anbar.name drops lines with no matching anbar
        ' row, and also headers with no lines.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[g_anbar] AS SELECT        g_anbar1.salmali, g_anbar1.code_a, anbar.name, g_anbar1.code_g, g_anbar1.date, g_anbar2.r, g_anbar2.code_k, g_anbar2.code_g_k, g_anbar2.code_m_k,  kala.name2, g_anbar2.tadad, g_anbar2.mab_v, g_anbar1.sabt, kala.vahad, g_anbar1.falag, g_anbar2.mab_v * g_anbar2.tadad AS mab_k, g_anbar1.sum_k,   g_anbar1.sharh, g_anbar2.sh_darkhast, g_anbar2.sh_amval, g_anbar2.havale_moshatgim, g_anbar1.noe,       (SELECT        TOP (1) code_h  FROM            havale_a2   WHERE        (salmali = g_anbar2.salmali) AND (code_a = g_anbar2.code_a) AND (sh_gabz = g_anbar2.code_g) AND (code_k_k = g_anbar2.code_g_k) AND   (code_m_k = g_anbar2.code_m_k)) AS code_h, g_anbar1.code_s, g_anbar2.g1, g_anbar2.k1, g_anbar2.m1, g_anbar2.t11, g_anbar2.t21, g_anbar2.v11,       g_anbar2.v21, g_anbar2.g2, g_anbar2.k2, g_anbar2.m2, g_anbar2.t12, g_anbar2.t22, g_anbar2.v12, g_anbar2.v22, g_anbar2.code_h1, g_anbar2.code_v1,     g_anbar2.code_h2, g_anbar2.code_v2, g_anbar2.salmaliKh, g_anbar2.code_gKh, g_anbar2.rKh, g_anbar1.code_dy  FROM            anbar RIGHT OUTER JOIN     g_anbar1 LEFT OUTER JOIN  g_anbar2 ON g_anbar1.noe = g_anbar2.noe AND g_anbar1.salmali = g_anbar2.salmali AND g_anbar1.code_a = g_anbar2.code_a AND        g_anbar1.code_g = g_anbar2.code_g LEFT OUTER JOIN kala ON g_anbar2.code_g_k = kala.code1 AND g_anbar2.code_m_k = kala.code2 AND g_anbar2.salmali = kala.salmali ON anbar.code = g_anbar2.code_a AND  anbar.salmali = g_anbar2.salmali WHERE        (anbar.name IS NOT NULL) ", ClsFunction.DataType.DataTable)

        ' The havale_a view names two hasab_moein accounts per line: code_k_m/code_m_m give
        ' code_h_m and name_m, and code_k_t/code_m_t give code_h_t and name_t. The WHERE on
        ' havale_a2.r drops headers with no lines, and DISTINCT removes rows duplicated by the
        ' lookups. sh_gabz is exposed as sh_gabz_r, the column daftar_anbar joins on, and code_dy
        ' comes from the header.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[havale_a] AS SELECT DISTINCT  dbo.havale_a1.salmali, dbo.havale_a1.code_h, dbo.havale_a1.code_a, dbo.havale_a1.date, dbo.havale_a1.sharh, dbo.havale_a1.falag, dbo.havale_a2.tadad, dbo.havale_a2.mab_v,  dbo.kala.name2 AS name_k, dbo.kala.vahad, dbo.havale_a2.tadad * dbo.havale_a2.mab_v AS mab_k, dbo.havale_a1.sabt, dbo.havale_a2.r, dbo.havale_a1.sum_k, dbo.havale_a1.sh_gabz,    dbo.havale_a2.sh_amval, dbo.havale_a2.code_k_m, dbo.havale_a2.code_m_m, dbo.havale_a2.code_k_t, dbo.hasab_moein.code_h AS code_h_m, dbo.hasab_moein.name2 AS name_m,   dbo.havale_a2.code_m_t, hasab_moein_1.code_h AS code_h_t, hasab_moein_1.name2 AS name_t, dbo.havale_a2.code_k_k, dbo.havale_a2.code_m_k, dbo.havale_a2.code_h_k, dbo.havale_a1.noe,     dbo.havale_a2.sh_gabz AS sh_gabz_r,     dbo.havale_a2.code_gKh,     dbo.havale_a2.rKh,     dbo.havale_a2.salmaliKh , dbo.anbar.name AS name_a, havale_a1.code_dy  FROM            dbo.hasab_moein RIGHT OUTER JOIN dbo.havale_a2 ON dbo.hasab_moein.salmali = dbo.havale_a2.salmali AND dbo.hasab_moein.code1 = dbo.havale_a2.code_k_m AND dbo.hasab_moein.code2 = dbo.havale_a2.code_m_m LEFT OUTER JOIN  dbo.hasab_moein AS hasab_moein_1 ON dbo.havale_a2.salmali = hasab_moein_1.salmali AND dbo.havale_a2.code_k_t = hasab_moein_1.code1 AND    dbo.havale_a2.code_m_t = hasab_moein_1.code2 RIGHT OUTER JOIN   dbo.havale_a1 LEFT OUTER JOIN  dbo.anbar ON dbo.havale_a1.salmali = dbo.anbar.salmali AND dbo.havale_a1.code_a = dbo.anbar.code ON dbo.havale_a2.noe = dbo.havale_a1.noe AND dbo.havale_a2.salmali = dbo.havale_a1.salmali AND     dbo.havale_a2.code_h = dbo.havale_a1.code_h AND dbo.havale_a2.code_a = dbo.havale_a1.code_a LEFT OUTER JOIN  dbo.kala ON dbo.havale_a2.salmali = dbo.kala.salmali AND dbo.havale_a2.code_k_k = dbo.kala.code1 AND dbo.havale_a2.code_m_k = dbo.kala.code2  WHERE        (dbo.havale_a2.r IS NOT NULL)", ClsFunction.DataType.DataTable)
        ' Same shape as the earlier entagal_amval_show definition plus entagal_amval1.code_dy,
        ' which daftar_amvalfu joins on.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[entagal_amval_show] AS SELECT        entagal_amval1.salmali, entagal_amval1.Id, entagal_amval1.Date, entagal_amval1.CodeKMabda, entagal_amval1.CodeMMabda,      hasab_moein_2.code_h AS code_h_Mabda, hasab_moein_2.name2 AS name_h_Mabda, entagal_amval1.CodeKMagsad,      entagal_amval1.CodeMMagsad, hasab_moein_1.code_h AS code_h_Magsad, hasab_moein_1.name2 AS name_h_Magdad, entagal_amval1.falag,     entagal_amval1.sabt, entagal_amval2.r, entagal_amval2.CodeKTahvilgirande, entagal_amval2.CodeMTahvilgirande,      hasab_moein.code_h AS code_h_Tahvilgirande, hasab_moein.name2 AS name_h_Tahvilgirande, entagal_amval2.IdAmval,     Kala_entagal_amval_show.code_h_k, Kala_entagal_amval_show.name_k, Kala_entagal_amval_show.code_k_k,      Kala_entagal_amval_show.code_m_k, Kala_entagal_amval_show.mab_v, Kala_entagal_amval_show.vahad,   CASE WHEN Kala_entagal_amval_show.mab_v > 0 THEN 1 ELSE 0 END AS tadad, Kala_entagal_amval_show.mab_v AS mablag_k,   entagal_amval1.sharh,   entagal_amval1.code_dy  FROM            Kala_entagal_amval_show RIGHT OUTER JOIN     entagal_amval2 ON Kala_entagal_amval_show.sh_amval = entagal_amval2.IdAmval LEFT OUTER JOIN     hasab_moein ON entagal_amval2.salmali = hasab_moein.salmali AND entagal_amval2.CodeKTahvilgirande = hasab_moein.code1 AND     entagal_amval2.CodeMTahvilgirande = hasab_moein.code2 RIGHT OUTER JOIN     entagal_amval1 LEFT OUTER JOIN    hasab_moein AS hasab_moein_2 ON entagal_amval1.salmali = hasab_moein_2.salmali AND      entagal_amval1.CodeKMabda = hasab_moein_2.code1 AND entagal_amval1.CodeMMabda = hasab_moein_2.code2 LEFT OUTER JOIN    hasab_moein AS hasab_moein_1 ON entagal_amval1.salmali = hasab_moein_1.salmali AND    entagal_amval1.CodeKMagsad = hasab_moein_1.code1 AND entagal_amval1.CodeMMagsad = hasab_moein_1.code2 ON    entagal_amval2.Id = entagal_amval1.Id AND entagal_amval2.salmali = entagal_amval1.salmali", ClsFunction.DataType.DataTable)
        ' Adds code_dy to mojode_aval_dore_amval_vahedha_show. Both hasab_moein lookups are left
        ' joins, so lines without a matching account keep NULL names.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[mojode_aval_dore_amval_vahedha_show] AS SELECT        mojode_aval_dore_amval_vahedha.salmali, mojode_aval_dore_amval_vahedha.code, mojode_aval_dore_amval_vahedha.date,        mojode_aval_dore_amval_vahedha.code_a, mojode_aval_dore_amval_vahedha.r, mojode_aval_dore_amval_vahedha.code_k,      mojode_aval_dore_amval_vahedha.name_k, mojode_aval_dore_amval_vahedha.vahad, mojode_aval_dore_amval_vahedha.tadad,      mojode_aval_dore_amval_vahedha.mablag_v, mojode_aval_dore_amval_vahedha.mablag_k, mojode_aval_dore_amval_vahedha.name_a,     mojode_aval_dore_amval_vahedha.sabt, mojode_aval_dore_amval_vahedha.falag, mojode_aval_dore_amval_vahedha.code_k_g,       mojode_aval_dore_amval_vahedha.code_k_k, mojode_aval_dore_amval_vahedha.sh_amval, mojode_aval_dore_amval_vahedha.code_k_m,      mojode_aval_dore_amval_vahedha.code_m_m, hasab_moein.name2 AS name_m, hasab_moein.code_h AS code_h_m,    mojode_aval_dore_amval_vahedha.code_k_t, mojode_aval_dore_amval_vahedha.code_m_t, hasab_moein_1.name2 AS name_t,    hasab_moein_1.code_h AS code_h_t, mojode_aval_dore_amval_vahedha.code_dy  FROM            mojode_aval_dore_amval_vahedha LEFT OUTER JOIN   hasab_moein AS hasab_moein_1 ON mojode_aval_dore_amval_vahedha.salmali = hasab_moein_1.salmali AND    mojode_aval_dore_amval_vahedha.code_k_t = hasab_moein_1.code1 AND   mojode_aval_dore_amval_vahedha.code_m_t = hasab_moein_1.code2 LEFT OUTER JOIN  hasab_moein ON mojode_aval_dore_amval_vahedha.salmali = hasab_moein.salmali AND       mojode_aval_dore_amval_vahedha.code_k_m = hasab_moein.code1 AND     mojode_aval_dore_amval_vahedha.code_m_m = hasab_moein.code2", ClsFunction.DataType.DataTable)

        ' forosh_amval_showfu is an inline table-valued function, so its SELECT runs whenever it
        ' is called, like a view. Each of its three branches pairs forosh_amval with a source on
        ' equal code_dy and sh_amval, so a sale pairs only with source rows of the same code_dy.
        ' Only the third branch returns real code_k_m, code_m_m, code_k_t and code_m_t values; the
        ' others return the literal '0'. CREATE FUNCTION fails once the function exists.
        Dim str As String = " CREATE FUNCTION [dbo].[forosh_amval_showfu](@code_dy nvarchar(50))"
        str &= " RETURNS table"
        str &= " as"
        str &= " return ( "
        str &= " SELECT        forosh_amval.date_f, forosh_amval.sh_amval, forosh_amval.mab, forosh_amval.sh_soratjalase, forosh_amval.sharh, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k, g_anbar.name2, forosh_amval.code_f, "
        str &= "                          g_anbar.vahad, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t, forosh_amval.Noe"
        str &= " FROM            forosh_amval INNER JOIN"
        str &= "                          g_anbar ON forosh_amval.code_dy = g_anbar.code_dy  AND  forosh_amval.sh_amval = g_anbar.sh_amval AND g_anbar.noe = 'b' "
        str &= " UNION"
        str &= " SELECT        forosh_amval_1.date_f, forosh_amval_1.sh_amval, forosh_amval_1.mab, forosh_amval_1.sh_soratjalase, forosh_amval_1.sharh, mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g, "
        str &= "                          mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, forosh_amval_1.code_f, mojode_aval_dore_amval.vahad, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, "
        str &= "                          mojode_aval_dore_amval.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t, forosh_amval_1.Noe"
        str &= " FROM            forosh_amval AS forosh_amval_1 INNER JOIN"
        str &= "                          mojode_aval_dore_amval ON  forosh_amval_1.code_dy = mojode_aval_dore_amval.code_dy  AND   forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval"
        str &= " UNION"
        str &= " SELECT        forosh_amval_2.date_f, forosh_amval_2.sh_amval, forosh_amval_2.mab, forosh_amval_2.sh_soratjalase, forosh_amval_2.sharh, mojode_aval_dore_amval_vahedha_show.code_k, "
        str &= "                          mojode_aval_dore_amval_vahedha_show.code_k_g, mojode_aval_dore_amval_vahedha_show.code_k_k, mojode_aval_dore_amval_vahedha_show.name_k, forosh_amval_2.code_f, "
        str &= "                          mojode_aval_dore_amval_vahedha_show.vahad, mojode_aval_dore_amval_vahedha_show.code_a, mojode_aval_dore_amval_vahedha_show.name_a, mojode_aval_dore_amval_vahedha_show.salmali, "
        str &= "                          mojode_aval_dore_amval_vahedha_show.code_k_m, mojode_aval_dore_amval_vahedha_show.code_m_m, mojode_aval_dore_amval_vahedha_show.code_k_t, mojode_aval_dore_amval_vahedha_show.code_m_t, "
        str &= "                          forosh_amval_2.Noe"
        str &= " FROM            forosh_amval AS forosh_amval_2 INNER JOIN"
        str &= "                          mojode_aval_dore_amval_vahedha_show ON  forosh_amval_2.code_dy = mojode_aval_dore_amval_vahedha_show.code_dy  AND   forosh_amval_2.sh_amval = mojode_aval_dore_amval_vahedha_show.sh_amval"
        str &= "	) "
        objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

        ' forosh_amval_showafu repeats showfu but also requires the sale's code_g_k and code_m_k
        ' to equal the source item codes. Example: if one sh_amval appears on two g_anbar lines
        ' for different items, showfu returns both lines for that sale, while showafu returns only
        ' the line whose item codes match the sale's.
        str = " CREATE FUNCTION [dbo].[forosh_amval_showafu](@code_dy nvarchar(50))"
        str &= " RETURNS table"
        str &= " as"
        str &= " return ( "
        str &= " SELECT        forosh_amval.date_f, forosh_amval.sh_amval, forosh_amval.mab, forosh_amval.sh_soratjalase, forosh_amval.sharh, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k, g_anbar.name2, forosh_amval.code_f, "
        str &= "                          g_anbar.vahad, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t, forosh_amval.Noe"
        str &= " FROM            forosh_amval INNER JOIN"
        str &= "                          g_anbar ON  forosh_amval.code_dy = g_anbar.code_dy  AND  forosh_amval.sh_amval = g_anbar.sh_amval AND g_anbar.noe = 'b'  AND forosh_amval.code_g_k = g_anbar.code_g_k AND forosh_amval.code_m_k = g_anbar.code_m_k "
        str &= " UNION"
        str &= " SELECT        forosh_amval_1.date_f, forosh_amval_1.sh_amval, forosh_amval_1.mab, forosh_amval_1.sh_soratjalase, forosh_amval_1.sharh, mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g, "
        str &= "                          mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, forosh_amval_1.code_f, mojode_aval_dore_amval.vahad, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, "
        str &= "                          mojode_aval_dore_amval.salmali, '0' AS code_k_m, '0' AS code_m_m, '0' AS code_k_t, '0' AS code_m_t, forosh_amval_1.Noe"
        str &= " FROM            forosh_amval AS forosh_amval_1 INNER JOIN"
        str &= "                          mojode_aval_dore_amval ON  forosh_amval_1.code_dy = mojode_aval_dore_amval.code_dy  AND forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval  AND forosh_amval_1.code_g_k = mojode_aval_dore_amval.code_k_g AND         forosh_amval_1.code_m_k = mojode_aval_dore_amval.code_k_k "
        str &= " UNION"
        str &= " SELECT        forosh_amval_2.date_f, forosh_amval_2.sh_amval, forosh_amval_2.mab, forosh_amval_2.sh_soratjalase, forosh_amval_2.sharh, mojode_aval_dore_amval_vahedha_show.code_k, "
        str &= "                          mojode_aval_dore_amval_vahedha_show.code_k_g, mojode_aval_dore_amval_vahedha_show.code_k_k, mojode_aval_dore_amval_vahedha_show.name_k, forosh_amval_2.code_f, "
        str &= "                          mojode_aval_dore_amval_vahedha_show.vahad, mojode_aval_dore_amval_vahedha_show.code_a, mojode_aval_dore_amval_vahedha_show.name_a, mojode_aval_dore_amval_vahedha_show.salmali, "
        str &= "                          mojode_aval_dore_amval_vahedha_show.code_k_m, mojode_aval_dore_amval_vahedha_show.code_m_m, mojode_aval_dore_amval_vahedha_show.code_k_t, mojode_aval_dore_amval_vahedha_show.code_m_t, "
        str &= "                          forosh_amval_2.Noe"
        str &= " FROM            forosh_amval AS forosh_amval_2 INNER JOIN"
        str &= "                          mojode_aval_dore_amval_vahedha_show ON  forosh_amval_2.code_dy = mojode_aval_dore_amval_vahedha_show.code_dy  AND forosh_amval_2.sh_amval = mojode_aval_dore_amval_vahedha_show.sh_amval   AND forosh_amval_2.code_g_k = mojode_aval_dore_amval_vahedha_show.code_k_g AND       forosh_amval_2.code_m_k = mojode_aval_dore_amval_vahedha_show.code_k_k	) "
        objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

        ' daftar_amvalfu unions five sources of noe 'b' items and tags each in its last column:
        ' '3' for g_anbar, '1' for mojode_aval_dore_amval, 2 for the vahedha view, and '4' and '5'
        ' for transfers. The transfer rows are matched against havale_a and
        ' mojode_aval_dore_amval_vahedha respectively. Inside each branch, related havale_a and
        ' forosh_amval rows are matched on code_dy and sh_amval.
        str = " CREATE FUNCTION [dbo].[daftar_amvalfu](@code_dy nvarchar(50)) RETURNS table as return ( "
        str &= " SELECT        g_anbar.salmali, g_anbar.code_a, g_anbar.name AS name_a, g_anbar.code_g, g_anbar.date AS date_g, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k, "
        str &= "                       g_anbar.name2 AS name_k, g_anbar.tadad AS tadad_g, g_anbar.mab_v AS mab_v_g, g_anbar.sh_darkhast, havale_a.code_h, havale_a.date AS date_h, havale_a.tadad AS tadad_h, "
        str &= "                   havale_a.mab_v AS mab_v_h, 2 AS sath, havale_a.code_m_m, havale_a.name_m, havale_a.code_m_t, havale_a.name_t, g_anbar.sh_amval, g_anbar.noe, forosh_amval.code_f, "
        str &= "                    forosh_amval.date_f, forosh_amval.sh_soratjalase, forosh_amval.mab, '3' AS mojode"
        str &= " FROM            g_anbar LEFT OUTER JOIN"
        str &= "            havale_a ON g_anbar.code_dy = havale_a.code_dy  AND  g_anbar.sh_amval = havale_a.sh_amval LEFT OUTER JOIN"
        str &= "             forosh_amval ON g_anbar.code_dy = forosh_amval.code_dy  AND g_anbar.sh_amval = forosh_amval.sh_amval"
        str &= " GROUP BY g_anbar.salmali, g_anbar.code_a, g_anbar.name, g_anbar.code_g, g_anbar.date, g_anbar.code_k, g_anbar.code_g_k, g_anbar.code_m_k, g_anbar.name2, g_anbar.tadad, "
        str &= "             g_anbar.mab_v, g_anbar.sh_darkhast, havale_a.code_h, havale_a.date, havale_a.tadad, havale_a.mab_v, havale_a.code_m_m, havale_a.name_m, havale_a.code_m_t, "
        str &= "           havale_a.name_t, g_anbar.sh_amval, g_anbar.noe, forosh_amval.code_f, forosh_amval.date_f, forosh_amval.sh_soratjalase, forosh_amval.mab"
        ' HAVING on noe works because noe is a grouping column; it removes every g_anbar group
        ' whose noe is not 'b' after grouping.
        str &= " HAVING        (g_anbar.noe = 'b') "
        str &= " UNION"
        str &= " SELECT        mojode_aval_dore_amval.salmali, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, mojode_aval_dore_amval.code, mojode_aval_dore_amval.date, "
        str &= "        mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g, mojode_aval_dore_amval.code_k_k, mojode_aval_dore_amval.name_k, mojode_aval_dore_amval.tadad, "
        str &= "     mojode_aval_dore_amval.mablag_v, 0 AS sh_darkhast, havale_a_1.code_h, havale_a_1.date AS date_h, havale_a_1.tadad AS tadad_h, havale_a_1.mab_v AS mab_v_h, 2 AS sath, havale_a_1.code_m_m, "
        str &= "    havale_a_1.name_m, havale_a_1.code_m_t, havale_a_1.name_t, mojode_aval_dore_amval.sh_amval, 'b' AS noe, forosh_amval_1.code_f, forosh_amval_1.date_f, forosh_amval_1.sh_soratjalase, "
        str &= "     forosh_amval_1.mab, '1' AS mojode"
        ' The right join keeps every mojode_aval_dore_amval row, with sale columns filled only
        ' when a forosh_amval row shares code_dy and sh_amval. The GROUP BY again collapses rows
        ' duplicated by the two joins.
        str &= " FROM            forosh_amval AS forosh_amval_1 RIGHT OUTER JOIN"
        str &= "          mojode_aval_dore_amval ON  forosh_amval_1.code_dy = mojode_aval_dore_amval.code_dy  AND  forosh_amval_1.sh_amval = mojode_aval_dore_amval.sh_amval LEFT OUTER JOIN"
        str &= "    havale_a AS havale_a_1 ON  mojode_aval_dore_amval.code_dy = havale_a_1.code_dy  AND mojode_aval_dore_amval.sh_amval = havale_a_1.sh_amval"
        str &= " GROUP BY havale_a_1.code_h, havale_a_1.date, havale_a_1.tadad, havale_a_1.mab_v, havale_a_1.code_m_m, havale_a_1.name_m, havale_a_1.code_m_t, havale_a_1.name_t, forosh_amval_1.code_f, "
        str &= "            forosh_amval_1.date_f, forosh_amval_1.sh_soratjalase, forosh_amval_1.mab, mojode_aval_dore_amval.salmali, mojode_aval_dore_amval.code_a, mojode_aval_dore_amval.name_a, "
        str &= "          mojode_aval_dore_amval.code, mojode_aval_dore_amval.date, mojode_aval_dore_amval.code_k, mojode_aval_dore_amval.code_k_g, mojode_aval_dore_amval.code_k_k, "
        str &= "        mojode_aval_dore_amval.name_k, mojode_aval_dore_amval.tadad, mojode_aval_dore_amval.mablag_v, mojode_aval_dore_amval.sh_amval"
        str &= " UNION"
        str &= " SELECT        mojode_aval_dore_amval_vahedha_show_1.salmali, mojode_aval_dore_amval_vahedha_show_1.code_a, mojode_aval_dore_amval_vahedha_show_1.name_a, 0 AS code_g, '' AS date_g, "
        str &= "            mojode_aval_dore_amval_vahedha_show_1.code_k, mojode_aval_dore_amval_vahedha_show_1.code_k_g, mojode_aval_dore_amval_vahedha_show_1.code_k_k, mojode_aval_dore_amval_vahedha_show_1.name_k, "
        str &= "            0 AS tadad_g, 0 AS mab_v_g, 0 AS sh_d, mojode_aval_dore_amval_vahedha_show_1.code, mojode_aval_dore_amval_vahedha_show_1.date, mojode_aval_dore_amval_vahedha_show_1.tadad, "
        str &= "           mojode_aval_dore_amval_vahedha_show_1.mablag_v, 2 AS sath, mojode_aval_dore_amval_vahedha_show_1.code_m_m, mojode_aval_dore_amval_vahedha_show_1.name_m, "
        str &= "          mojode_aval_dore_amval_vahedha_show_1.code_m_t, mojode_aval_dore_amval_vahedha_show_1.name_t, mojode_aval_dore_amval_vahedha_show_1.sh_amval, 'b' AS noe, forosh_amval.code_f, "
        str &= "    forosh_amval.date_f, forosh_amval.sh_soratjalase, forosh_amval.mab, 2 AS m"
        ' This branch fills the g_anbar positions (code_g, date_g, tadad_g, mab_v_g, sh_darkhast)
        ' with constants. The vahedha row's own code, date, tadad and mablag_v take the havale
        ' positions.
        str &= " FROM            mojode_aval_dore_amval_vahedha_show AS mojode_aval_dore_amval_vahedha_show_1 LEFT OUTER JOIN"
        str &= "        forosh_amval ON   mojode_aval_dore_amval_vahedha_show_1.code_dy = forosh_amval.code_dy  AND  mojode_aval_dore_amval_vahedha_show_1.sh_amval = forosh_amval.sh_amval"
        str &= " UNION"
        str &= " SELECT        entagal_amval_show.salmali, havale_a.code_a, havale_a.name_a, '0' AS code_g, '' AS date_d, entagal_amval_show.code_h_k, entagal_amval_show.code_k_k, entagal_amval_show.code_m_k, "
        str &= "               entagal_amval_show.name_k, '0' AS tadad_g, '0' AS mab_v_g, 0 AS sh_darkhast, entagal_amval_show.Id, entagal_amval_show.Date, entagal_amval_show.tadad, entagal_amval_show.mab_v, '0' AS sath, "
        str &= "              entagal_amval_show.CodeMMagsad, entagal_amval_show.name_h_Magdad, entagal_amval_show.CodeMTahvilgirande, entagal_amval_show.name_h_Tahvilgirande, entagal_amval_show.IdAmval, "
        str &= "         'b' AS noe, '0' AS code_f, '' AS date_f, '' AS sh, '0' AS mab, '4' AS m"
        ' Transfer rows take code_a and name_a from the havale_a line whose sh_amval equals the
        ' transfer's IdAmval. An IdAmval with several such lines yields one row per line, each
        ' carrying the Magsad and Tahvilgirande codes in the code_m_m and code_m_t positions.
        str &= " FROM            entagal_amval_show INNER JOIN"
        str &= "            havale_a ON  entagal_amval_show.code_dy = havale_a.code_dy  AND  entagal_amval_show.IdAmval = havale_a.sh_amval"
        str &= " UNION"
        str &= " SELECT        entagal_amval_show.salmali, mojode_aval_dore_amval_vahedha.code_a, mojode_aval_dore_amval_vahedha.name_a, '0' AS code_g, '' AS date_d, entagal_amval_show.code_h_k, "
        str &= "        entagal_amval_show.code_k_k, entagal_amval_show.code_m_k, entagal_amval_show.name_k, '0' AS tadad_g, '0' AS mab_v_g, 0 AS sh_darkhast, entagal_amval_show.Id, entagal_amval_show.Date, "
        str &= "      entagal_amval_show.tadad, entagal_amval_show.mab_v, '0' AS sath, entagal_amval_show.CodeMMagsad, entagal_amval_show.name_h_Magdad, entagal_amval_show.CodeMTahvilgirande, "
        str &= "       entagal_amval_show.name_h_Tahvilgirande, entagal_amval_show.IdAmval, 'b' AS noe, '0' AS code_f, '' AS date_f, '' AS sh, '0' AS mab, '5' AS m"
        ' The last branch does the same against mojode_aval_dore_amval_vahedha, so transfers of
        ' items found only in that table also appear, tagged '5'.
        str &= " FROM            entagal_amval_show INNER JOIN"
        str &= "          mojode_aval_dore_amval_vahedha ON   entagal_amval_show.code_dy = mojode_aval_dore_amval_vahedha.code_dy  AND entagal_amval_show.IdAmval = mojode_aval_dore_amval_vahedha.sh_amval )"
        objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
        ' Workflow is keyed on Noe and Id, so each Id holds one Semat per Noe.
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[Workflow](	[Noe] [int] NOT NULL,	[Id] [int] NOT NULL,	[Semat] [int] NOT NULL, CONSTRAINT [PK_Workflow] PRIMARY KEY CLUSTERED (	[Noe] ASC,	[Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, OPTIMIZE_FOR_SEQUENTIAL_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)

        ' SoratjalaseTahvil1 is keyed on salmali, code_a, code_g and noe. Most columns are NOT
        ' NULL with a default, while code_ta is nullable. The ADD statements that follow append
        ' the suffix-1 and suffix-2 column groups, which this CREATE does not declare.
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[SoratjalaseTahvil1](	[salmali] [int] NOT NULL,	[code_a] [int] NOT NULL,	[code_g] [int] NOT NULL,	[date] [char](10) NULL,	[sabt] [int] NULL,	[falag] [char](1) NULL,	[sum_k] [numeric](18, 0) NULL,	[sharh] [nvarchar](50) NULL,	[noe] [char](1) NOT NULL,	[code_s] [int]  NOT NULL  DEFAULT ((0)),	[DAf] [decimal](18, 5)   NOT NULL  DEFAULT ((0)),	[MAf] [decimal](18, 0) NOT NULL DEFAULT ((0)),	[DKa] [decimal](18, 5)   NOT NULL  DEFAULT ((0)),	[MKa] [decimal](18, 0)   NOT NULL  DEFAULT ((0)),[DAz] [decimal](18, 5) NOT NULL DEFAULT ((0)),	[MAz] [decimal](18, 0)   NOT NULL  DEFAULT ((0)),	[code_dy] [nvarchar](50)   NOT NULL  DEFAULT (('')),	[code_ga] [int]   NOT NULL  DEFAULT ((0)),	[code_ka] [int]   NOT NULL  DEFAULT ((0)),	[code_ma] [int]   NOT NULL  DEFAULT ((0)),	[code_ta] [int] NULL,	[code_t2a] [int]   NOT NULL  DEFAULT ((0)),	[code_v1a] [int]   NOT NULL  DEFAULT ((0)),	[code_v2a] [int]   NOT NULL  DEFAULT ((0)),	[code_m1va] [int]   NOT NULL  DEFAULT ((0)),	[code_m2va] [int]   NOT NULL  DEFAULT ((0)),	[code_m3va] [int]   NOT NULL  DEFAULT ((0)),   	[code_gb] [int]   NOT NULL  DEFAULT ((0)),	[code_kb] [int]   NOT NULL  DEFAULT ((0)),	[code_mb] [int]   NOT NULL  DEFAULT ((0)),	[code_tb] [int]   NOT NULL  DEFAULT ((0)),	[code_t2b] [int]   NOT NULL  DEFAULT ((0)),	[code_v1b] [int]   NOT NULL  DEFAULT ((0)),	[code_v2b] [int]   NOT NULL  DEFAULT ((0)),	[code_m1vb] [int]   NOT NULL  DEFAULT ((0)),	[code_m2vb] [int]   NOT NULL  DEFAULT ((0)),	[code_m3vb] [int]   NOT NULL  DEFAULT ((0)), CONSTRAINT [PK_SoratjalaseTahvil1] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_a] ASC,	[code_g] ASC,	[noe] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   g1  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   k1  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m1  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   t11  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   t21  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   v11  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   v21  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m11  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m21  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m31  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   g2  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   k2  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m2  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   t12  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   t22  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   v12  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   v22  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m12  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m22  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil1  ADD   m32  [int] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)


        ' SoratjalaseTahvil2 follows the g_anbar2 line layout: four numbered column groups, the Kh
        ' columns and code_dy. It adds two account pairs plus DarsadArzesh and MabArzesh, and its
        ' key adds r to the header's key columns.
        objDbfunctions.FunQry(" CREATE TABLE [dbo].[SoratjalaseTahvil2](	[salmali] [int] NOT NULL,	[code_a] [int] NOT NULL,	[code_g] [int] NOT NULL,	[r] [int] NOT NULL,	[code_k] [int]   NOT NULL  DEFAULT ((0)),	[code_g_k] [int]   NOT NULL  DEFAULT ((0)),	[code_m_k] [int]   NOT NULL  DEFAULT ((0)),	[tadad] [float]   NOT NULL  DEFAULT ((0)),	[mab_v] [float]   NOT NULL  DEFAULT ((0)),	[sh_darkhast] [numeric](6, 0)   NOT NULL  DEFAULT ((0)),	[sh_amval] [numeric](10, 0)   NOT NULL  DEFAULT ((0)),	[havale_moshatgim] [bit]   NOT NULL  DEFAULT ((0)),	[noe] [char](1) NOT NULL,	[g1] [int]   NOT NULL  DEFAULT ((0)),	[k1] [int]  NOT NULL  DEFAULT ((0)),	[m1] [int]  NOT NULL  DEFAULT ((0)),	[t11] [int]  NOT NULL  DEFAULT ((0)),	[t21] [int]  NOT NULL  DEFAULT ((0)),	[v11] [int]  NOT NULL  DEFAULT ((0)),	[v21] [int]  NOT NULL  DEFAULT ((0)),	[g2] [int]  NOT NULL  DEFAULT ((0)),	[k2] [int]  NOT NULL  DEFAULT ((0)),	[m2] [int]  NOT NULL  DEFAULT ((0)),	[t12] [int]  NOT NULL  DEFAULT ((0)),	[t22] [int]  NOT NULL  DEFAULT ((0)),	[v12] [int]  NOT NULL  DEFAULT ((0)),	[v22] [int]  NOT NULL  DEFAULT ((0)),	[code_h1] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[code_v1] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[code_h2] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[code_v2] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[salmaliKh] [int]  NOT NULL  DEFAULT ((0)),	[code_gKh] [int]  NOT NULL  DEFAULT ((0)),	[rKh] [int]  NOT NULL  DEFAULT ((0)),	[m11] [int]  NOT NULL  DEFAULT ((0)),	[m21] [int]  NOT NULL  DEFAULT ((0)),	[m31] [int]  NOT NULL  DEFAULT ((0)),	[m12] [int]  NOT NULL  DEFAULT ((0)),	[m22] [int]  NOT NULL  DEFAULT ((0)),	[m32] [int]  NOT NULL  DEFAULT ((0)),	[code_dy] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[g3] [int]  NOT NULL  DEFAULT ((0)),	[k3] [int]  NOT NULL  DEFAULT ((0)),	[m3] [int]  NOT NULL  DEFAULT ((0)),	[t13] [int]  NOT NULL  DEFAULT ((0)),	[t23] [int]  NOT NULL  DEFAULT ((0)),	[v13] [int]  NOT NULL  DEFAULT ((0)),	[v23] [int]  NOT NULL  DEFAULT ((0)),	[g4] [int]  NOT NULL  DEFAULT ((0)),	[k4] [int]  NOT NULL  DEFAULT ((0)),	[m4] [int]  NOT NULL  DEFAULT ((0)),	[t14] [int]  NOT NULL  DEFAULT ((0)),	[t24] [int]  NOT NULL  DEFAULT ((0)),	[v14] [int]  NOT NULL  DEFAULT ((0)),	[v24] [int]  NOT NULL  DEFAULT ((0)),	[code_h3] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[code_h4] [nvarchar](50)  NOT NULL  DEFAULT (('')),	[m13] [int]  NOT NULL  DEFAULT ((0)),	[m23] [int]  NOT NULL  DEFAULT ((0)),	[m33] [int]  NOT NULL  DEFAULT ((0)),	[m14] [int]  NOT NULL  DEFAULT ((0)),	[m24] [int]  NOT NULL  DEFAULT ((0)),	[m34] [int]  NOT NULL  DEFAULT ((0))  ,	[code_k_m] [int]  NOT NULL  DEFAULT ((0)) ,	[code_m_m] [int]  NOT NULL  DEFAULT ((0)) ,	[code_k_t] [int]  NOT NULL  DEFAULT ((0)) ,	[code_m_t] [int]  NOT NULL  DEFAULT ((0))  ,	[DarsadArzesh] [float]   NOT NULL  DEFAULT ((0)),	[MabArzesh] [float]   NOT NULL  DEFAULT ((0))        ,  CONSTRAINT [PK_SoratjalaseTahvil2] PRIMARY KEY CLUSTERED (	[salmali] ASC,	[code_a] ASC,	[code_g] ASC,	[r] ASC,	[noe] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)
        ' These two ADDs matter only for a SoratjalaseTahvil2 that exists without DarsadArzesh and
        ' MabArzesh; the CREATE just above declares both.
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil2  ADD   DarsadArzesh  [float] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE SoratjalaseTahvil2  ADD   MabArzesh  [float] NOT NULL DEFAULT(0)  ", ClsFunction.DataType.DataTable)
        ' The SoratjalaseTahvil view joins header and lines on noe, salmali, code_a and code_g. It
        ' names the item from kala and the warehouse from anbar, and looks up two hasab_moein
        ' accounts: code_k_t/code_m_t give name_h_t, and code_k_m/code_m_m give name_h_m. mab_k is
        ' mab_v times tadad. code_h is picked from havale_a2 as in the g_anbar view. The line's
        ' code_dy appears as Expr1 beside the header's code_dy.
        str = " CREATE VIEW [dbo].[SoratjalaseTahvil]"
        str &= " AS"
        str &= " SELECT        dbo.SoratjalaseTahvil1.salmali, dbo.SoratjalaseTahvil1.code_a, dbo.anbar.name, dbo.SoratjalaseTahvil1.code_g, dbo.SoratjalaseTahvil1.date, dbo.SoratjalaseTahvil2.r, dbo.SoratjalaseTahvil2.code_k, "
        str &= "      dbo.SoratjalaseTahvil2.code_g_k, dbo.SoratjalaseTahvil2.code_m_k, dbo.kala.name2, dbo.SoratjalaseTahvil2.tadad, dbo.SoratjalaseTahvil2.mab_v, dbo.SoratjalaseTahvil1.sabt, dbo.kala.vahad, dbo.SoratjalaseTahvil1.falag, "
        str &= "      dbo.SoratjalaseTahvil2.mab_v * dbo.SoratjalaseTahvil2.tadad AS mab_k, dbo.SoratjalaseTahvil1.sum_k, dbo.SoratjalaseTahvil1.sharh, dbo.SoratjalaseTahvil2.sh_darkhast, dbo.SoratjalaseTahvil2.sh_amval, "
        str &= "      dbo.SoratjalaseTahvil2.havale_moshatgim, dbo.SoratjalaseTahvil1.noe,"
        str &= "         (SELECT        TOP (1) code_h"
        str &= "           FROM            dbo.havale_a2"
        str &= "            WHERE        (salmali = dbo.SoratjalaseTahvil2.salmali) AND (code_a = dbo.SoratjalaseTahvil2.code_a) AND (sh_gabz = dbo.SoratjalaseTahvil2.code_g) AND (code_k_k = dbo.SoratjalaseTahvil2.code_g_k) AND "
        str &= "                                  (code_m_k = dbo.SoratjalaseTahvil2.code_m_k)) AS code_h, dbo.SoratjalaseTahvil1.code_s, dbo.SoratjalaseTahvil2.g1, dbo.SoratjalaseTahvil2.k1, dbo.SoratjalaseTahvil2.m1, dbo.SoratjalaseTahvil2.t11, "
        str &= "   dbo.SoratjalaseTahvil2.t21, dbo.SoratjalaseTahvil2.v11, dbo.SoratjalaseTahvil2.v21, dbo.SoratjalaseTahvil2.g2, dbo.SoratjalaseTahvil2.k2, dbo.SoratjalaseTahvil2.m2, dbo.SoratjalaseTahvil2.t12, dbo.SoratjalaseTahvil2.t22,"
        str &= "       dbo.SoratjalaseTahvil2.v12, dbo.SoratjalaseTahvil2.v22, dbo.SoratjalaseTahvil2.code_h1, dbo.SoratjalaseTahvil2.code_v1, dbo.SoratjalaseTahvil2.code_h2, dbo.SoratjalaseTahvil2.code_v2, "
        str &= "     dbo.SoratjalaseTahvil2.salmaliKh, dbo.SoratjalaseTahvil2.code_gKh, dbo.SoratjalaseTahvil2.rKh, dbo.SoratjalaseTahvil1.code_dy, dbo.SoratjalaseTahvil2.m11, dbo.SoratjalaseTahvil2.m21, dbo.SoratjalaseTahvil2.m31, "
        str &= "      dbo.SoratjalaseTahvil2.m12, dbo.SoratjalaseTahvil2.m22, dbo.SoratjalaseTahvil2.m32, dbo.SoratjalaseTahvil2.code_dy AS Expr1, dbo.SoratjalaseTahvil2.g3, dbo.SoratjalaseTahvil2.k3, dbo.SoratjalaseTahvil2.m3, "
        str &= "       dbo.SoratjalaseTahvil2.t13, dbo.SoratjalaseTahvil2.t23, dbo.SoratjalaseTahvil2.v13, dbo.SoratjalaseTahvil2.v23, dbo.SoratjalaseTahvil2.g4, dbo.SoratjalaseTahvil2.k4, dbo.SoratjalaseTahvil2.m4, dbo.SoratjalaseTahvil2.t14,"
        str &= "       dbo.SoratjalaseTahvil2.t24, dbo.SoratjalaseTahvil2.v14, dbo.SoratjalaseTahvil2.v24, dbo.SoratjalaseTahvil2.code_h3, dbo.SoratjalaseTahvil2.code_h4, dbo.SoratjalaseTahvil2.m13, dbo.SoratjalaseTahvil2.m23, "
        str &= "      dbo.SoratjalaseTahvil2.m33, dbo.SoratjalaseTahvil2.m14, dbo.SoratjalaseTahvil2.m24, dbo.SoratjalaseTahvil2.m34, dbo.SoratjalaseTahvil2.code_k_m, dbo.SoratjalaseTahvil2.code_m_m, dbo.SoratjalaseTahvil2.code_k_t, "
        str &= "       dbo.SoratjalaseTahvil2.code_m_t, dbo.SoratjalaseTahvil2.DarsadArzesh, dbo.SoratjalaseTahvil2.MabArzesh, hasab_moein_1.code_h AS code_h_m, hasab_moein_1.name2 AS name_h_m, "
        str &= "        dbo.hasab_moein.name2 AS name_h_t , dbo.hasab_moein.code_h AS code_h_t "
        str &= " FROM            dbo.SoratjalaseTahvil1 LEFT OUTER JOIN"
        str &= "        dbo.hasab_moein RIGHT OUTER JOIN"
        str &= "       dbo.SoratjalaseTahvil2 ON dbo.hasab_moein.salmali = dbo.SoratjalaseTahvil2.salmali AND dbo.hasab_moein.code1 = dbo.SoratjalaseTahvil2.code_k_t AND "
        str &= "         dbo.hasab_moein.code2 = dbo.SoratjalaseTahvil2.code_m_t LEFT OUTER JOIN"
        str &= "        dbo.hasab_moein AS hasab_moein_1 ON dbo.SoratjalaseTahvil2.code_m_m = hasab_moein_1.code2 AND dbo.SoratjalaseTahvil2.salmali = hasab_moein_1.salmali AND "
        str &= "        dbo.SoratjalaseTahvil2.code_k_m = hasab_moein_1.code1 ON dbo.SoratjalaseTahvil1.noe = dbo.SoratjalaseTahvil2.noe AND dbo.SoratjalaseTahvil1.salmali = dbo.SoratjalaseTahvil2.salmali AND "
        str &= "        dbo.SoratjalaseTahvil1.code_a = dbo.SoratjalaseTahvil2.code_a AND dbo.SoratjalaseTahvil1.code_g = dbo.SoratjalaseTahvil2.code_g LEFT OUTER JOIN"
        str &= "         dbo.kala ON dbo.SoratjalaseTahvil2.code_g_k = dbo.kala.code1 AND dbo.SoratjalaseTahvil2.code_m_k = dbo.kala.code2 AND dbo.SoratjalaseTahvil2.salmali = dbo.kala.salmali LEFT OUTER JOIN"
        str &= "          dbo.anbar ON dbo.SoratjalaseTahvil2.code_a = dbo.anbar.code AND dbo.SoratjalaseTahvil2.salmali = dbo.anbar.salmali"
        ' Requiring anbar.name drops lines whose code_a has no anbar row, and also headers that
        ' have no lines, since their anbar side is NULL.
        str &= " WHERE        (dbo.anbar.name IS NOT NULL) "
        objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE sabt_asnad  ADD   NomayeshMabInDarkhast  [bit] NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE Darkhastkharid1  ADD   DateHavale  [nvarchar](10) NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" ALTER TABLE kala  ADD   Noe  int NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)



        ' Stores the process's current working directory in directory at this moment; a later
        ' change of working directory does not update it.
        directory = Environment.CurrentDirectory

        ' This Try covers the login picture, the date labels, the company name and the one-time
        ' date insert. Any exception skips the rest of it silently, and the handler goes on to the
        ' sabt_asnad checks.
        Try


            ' Form_voroda is only hidden, not closed; its con connection and its TextBox1,
            ' TextBox2 and TextBox3 are still read below.
            Form_voroda.Visible = False
            Dim adpt As New SqlClient.SqlDataAdapter
            Dim ds1 As New DataSet
            adpt.SelectCommand = New SqlClient.SqlCommand
            adpt.SelectCommand.Connection = Form_voroda.con
            ' code and ramze are passed as parameters, so the typed values travel as data rather
            ' than as part of the SQL text.
            adpt.SelectCommand.CommandText = _
            "SELECT arm FROM vorod where code=@code and " & _
            "ramze=@ramze"
            adpt.SelectCommand.Parameters.AddWithValue("@code", Trim(Form_voroda.TextBox3.Text))
            ' The typed password is trimmed and passed through
            ' Fensaro.Form_tarif_karbar_a.Translate before comparison, so the query matches only
            ' when vorod.ramze holds what Translate returns for that text. The user code is only
            ' trimmed.
            adpt.SelectCommand.Parameters.AddWithValue("@ramze", Fensaro.Form_tarif_karbar_a.Translate(Trim(Form_voroda.TextBox2.Text)))

            adpt.SelectCommand.CommandType = CommandType.Text
            ' The result table is named picture inside ds1; the sharcat query below adds a second
            ' table to the same DataSet.
            adpt.Fill(ds1, "picture")
            If ds1.Tables("picture").Rows.Count > 0 Then
                Try
                    Dim picture As Byte()
                    ' A NULL arm arrives as DBNull, which CType cannot turn into Byte(). That
                    ' exception, like unreadable image bytes, lands in the Catch and leaves
                    ' PictureBox1 without an image.
                    picture = CType(ds1.Tables("picture").Rows(0).Item(0), Byte())
                    Dim tempStream As System.IO.MemoryStream = New System.IO.MemoryStream(picture)
                    ' The MemoryStream is left open on purpose: an Image made by Image.FromStream
                    ' needs its source stream for as long as the image is in use.
                    PictureBox1.Image = Image.FromStream(tempStream)
                Catch ex As Exception
                    PictureBox1.Image = Nothing
                End Try

            End If


            Dim sh As String = ""
            ' Every DayOfWeek value has a case, so sh always holds one of the day-name texts, each
            ' with a leading space, before it is shown.
            Select Case DateTime.Now.DayOfWeek
                Case DayOfWeek.Saturday
                    sh = " شنبه"

                Case DayOfWeek.Sunday
                    sh = " یکشنبه"

                Case DayOfWeek.Monday
                    sh = " دوشنبه"

                Case DayOfWeek.Tuesday
                    sh = " سه شنبه"

                Case DayOfWeek.Wednesday
                    sh = " چهار شنبه"

                Case DayOfWeek.Thursday
                    sh = " پنج شنبه"

                Case DayOfWeek.Friday
                    sh = " جمعه"
            End Select

            Try
                ' The toolbar text box and the status label both show the day text, a colon and
                ' the value MiladiToShamsi returns for today's year, month and day from
                ' DateTime.Now.
                ToolStripTextBox1.Text = sh & " : " & MiladiToShamsi(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
                ToolStripStatusLabel1.Text = sh & " : " & MiladiToShamsi(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
                ' data1 keeps that converted date as shared state; the date insert below writes
                ' it.
                data1 = MiladiToShamsi(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
                adpt.SelectCommand = New SqlClient.SqlCommand
                adpt.SelectCommand.Connection = Form_voroda.con
                ' Reads the first row of sharcat. The toolbar, the status bar and nameshekat all
                ' take its first column, so sharcat's column order decides what is shown. With no
                ' rows, those three keep their old values.
                adpt.SelectCommand.CommandText = _
            "SELECT *FROM sharcat  "
                adpt.SelectCommand.CommandType = CommandType.Text
                adpt.Fill(ds1, "sharcat")
                If ds1.Tables("sharcat").Rows.Count > 0 Then
                    ToolStripTextBox4.Text = RTrim(ds1.Tables("sharcat").Rows(0).Item(0).ToString)
                    ToolStripStatusLabel4.Text = RTrim(ds1.Tables("sharcat").Rows(0).Item(0).ToString)
                    nameshekat = RTrim(ds1.Tables("sharcat").Rows(0).Item(0).ToString)
                End If
                ' voroddate_moj_aval_dore_one_time gates the insert into the date table: when it
                ' is 1, data1 is written, and the flag is then set to 0 so later passes skip the
                ' insert. If the insert throws, the Catch skips the reset and the flag stays 1.
                If voroddate_moj_aval_dore_one_time = 1 Then
                    Dim cm1 As New SqlClient.SqlCommand
                    cm1.Connection = Form_voroda.con
                    cm1.CommandText = _
           "insert into date (date)values(@date)"
                    cm1.Parameters.AddWithValue("@date", data1)
                    cm1.ExecuteNonQuery()
                    cm1 = Nothing
                End If
                voroddate_moj_aval_dore_one_time = 0
            Catch ex1 As Exception

            End Try

            ds1 = Nothing
            adpt = Nothing
        Catch ex As Exception

        End Try

        Try


            ' Reads sarrasid_chek_m from the first sabt_asnad row. With no rows, Rows(0) throws,
            ' the Catch takes it, and the sarrasid_chek_sh check below is skipped too.
            Dim dt As DataTable = objDbfunctions.FunQry("SELECT sarrasid_chek_m FROM   sabt_asnad  ", ClsFunction.DataType.DataTable)

            Dim s_ch_m As Integer = Val(dt.Rows(0)(0).ToString)
            If s_ch_m > 0 Then
                ' setdrid runs before sum_bad1 is read, and the form opens modally only when Val
                ' of that text is above 0; a sum of 0 leaves it closed.
                Form_sarreside_ch_ma.setdrid()
                If Val(Form_sarreside_ch_ma.sum_bad1.Text) > 0 Then
                    Form_sarreside_ch_ma.ShowDialog()
                End If
            End If
            ' The same two steps for sarrasid_chek_sh and Form_sarreside_ch_sha.
            dt = objDbfunctions.FunQry("SELECT sarrasid_chek_sh FROM   sabt_asnad  ", ClsFunction.DataType.DataTable)
            Dim s_ch_s As Integer = Val(dt.Rows(0)(0).ToString)
            If s_ch_s > 0 Then
                Form_sarreside_ch_sha.setdrid()
                If Val(Form_sarreside_ch_sha.sum_bad1.Text) > 0 Then
                    Form_sarreside_ch_sha.ShowDialog()
                End If

            End If
        Catch ex As Exception

        End Try

        ' The sal_mali lookup runs outside any Try, so an exception here ends the handler before
        ' the user label and menu rights are applied.
        Dim adpt1 As New SqlClient.SqlDataAdapter
        Dim ds2 As New DataSet
        adpt1.SelectCommand = New SqlClient.SqlCommand
        adpt1.SelectCommand.Connection = Form_voroda.con
        ' Picks the sal_mali row for Classfrm.code_dy whose payan is the largest and whose code is
        ' also the largest. Both maxima must fall on the same row. With code 4 holding the largest
        ' payan and code 5 a smaller one, no row meets both tests, and the year fields keep their
        ' old values.
        adpt1.SelectCommand.CommandText = _
        " SELECT code,name, substring( shoro,1,4)  FROM sal_mali where code_dy=@code_dy and " & _
        " payan=( SELECT max(payan)  FROM sal_mali where code_dy=@code_dy  )  and " & _
                    " code=( SELECT max(code)  FROM sal_mali where code_dy=@code_dy  )"
        ' Concatenating with the literal makes the value a String even when code_dy is Nothing, so
        ' AddWithValue receives a string parameter.
        adpt1.SelectCommand.Parameters.AddWithValue("@code_dy", Classfrm.code_dy & "")
        adpt1.SelectCommand.CommandType = CommandType.Text
        adpt1.Fill(ds2, "salmali")
        If ds2.Tables("salmali").Rows.Count > 0 Then

            ' The toolbar and status texts are a fixed prefix plus the trimmed name. TextBox5 and
            ' codesalmali hold the code, and namesalmali holds the prefixed name as shared state.
            ToolStripTextBox5.Text = "سال مالی :" & Trim(ds2.Tables("salmali").Rows(0).Item(1).ToString)
            TextBox5.Text = Trim(ds2.Tables("salmali").Rows(0).Item(0).ToString)
            ToolStripStatusLabel5.Text = "سال مالی :" & Trim(ds2.Tables("salmali").Rows(0).Item(1).ToString)
            codesalmali = Trim(ds2.Tables("salmali").Rows(0).Item(0).ToString)
            namesalmali = "سال مالی :" & Trim(ds2.Tables("salmali").Rows(0).Item(1).ToString)
            ' sal holds the first four characters of shoro, cut by the substring in the query.
            sal = Trim(ds2.Tables("salmali").Rows(0).Item(2).ToString)
        End If

        ' TextBox1 on the login form is read here for the user label, before the statement after
        ' these overwrites it.
        ToolStripTextBox3.Text = "کاربر :" & RTrim(Form_voroda.TextBox1.Text)
        ToolStripStatusLabel3.Text = "کاربر :" & RTrim(Form_voroda.TextBox1.Text)

        ' From here on Form_voroda.TextBox1 holds con.ConnectionString instead of the typed user
        ' name.
        Form_voroda.TextBox1.Text = con.ConnectionString


        ' Clears every FrmFlag row for this user. Val reads the leading number of TextBox3: '12'
        ' gives 12, and text with no leading digits gives 0, which targets the rows stored under
        ' CodeKarbar 0.
        objDbfunctions.FunQry(" delete  from FrmFlag where  CodeKarbar =" & Val(Form_voroda.TextBox3.Text) & "  ", ClsFunction.DataType.DataTable)
        Dim dtKarbar As New DataTable
        ' Reads the rights columns for the user given by Fensaro.set_data.IdKarbar, a different
        ' source from the TextBox3 value used in the delete above. With no matching vorod row, no
        ' menu item is changed.
        dtKarbar = objDbfunctions.FunQry(" SELECT  shercat,sal_mali,anbar,vahed, kala, hasab, tarif_karbar, takhir_ramz, tahia_poshtiban, " &
                                              "bazyabi_poshtiban, bazkardan_gofl, gabz_riali, havale_riali, entagal_anbar, gabz_amval," &
"havale_amval,forosh_amval, mojode_aval, kardaks, gozaresh_anbardari, daftar_anbar, daftar_amval ,mojode_a_d_a,mojode_a_d_a_v,entagalamval,DarkhastKar, DarKastKharid,DarkhastKala" &
" FROM vorod where code=" & Val(Fensaro.set_data.IdKarbar) & "", ClsFunction.DataType.DataTable)
        ' The first 24 checks use column positions, so they depend on the exact order of the
        ' SELECT list: index 0 is shercat and index 23 is mojode_a_d_a_v. Inserting a column into
        ' that part of the list would shift each later check onto the wrong menu item. A False
        ' value disables the item, and True leaves it as it is.
        If dtKarbar.Rows.Count > 0 Then
            If dtKarbar.Rows(0)(0) = False Then
                moshakhasat_shercat.Enabled = False
            End If
            If dtKarbar.Rows(0)(1) = False Then
                sal_mali.Enabled = False
            End If
            If dtKarbar.Rows(0)(2) = False Then
                anbar.Enabled = False
            End If
            If dtKarbar.Rows(0)(3) = False Then
                vahad_kala.Enabled = False
            End If
            If dtKarbar.Rows(0)(4) = False Then
                tarif_kala.Enabled = False
            End If

            If dtKarbar.Rows(0)(5) = False Then
                tarif_sarfasl.Enabled = False
            End If

            If dtKarbar.Rows(0)(6) = False Then
                tarif_karbar.Enabled = False
            End If
            If dtKarbar.Rows(0)(7) = False Then
                tagiir_ramze_karbar.Enabled = False
            End If
            If dtKarbar.Rows(0)(8) = False Then
                تهیهنسخهشتیبانToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(9) = False Then
                بازیابینسخهپشتیبانToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(10) = False Then
                ریستشبکهToolStripMenuItem.Enabled = False
            End If

            If dtKarbar.Rows(0)(11) = False Then
                حوالهانبارمقداریToolStripMenuItem1.Enabled = False
            End If
            If dtKarbar.Rows(0)(12) = False Then
                حوالهانبارریالیToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(13) = False Then
                انتقالبینانبارهاToolStripMenuItem1.Enabled = False
            End If
            If dtKarbar.Rows(0)(14) = False Then
                قبضاموالToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(15) = False Then
                حوالهاموالToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(16) = False Then
                فروشاموالToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(17) = False Then
                موجودیاولدورهریالیToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(18) = False Then
                کاردکسکالاToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(19) = False Then
                گزارشانبارداریToolStripMenuItem1.Enabled = False
            End If
            If dtKarbar.Rows(0)(20) = False Then
                دفترانبارToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(21) = False Then
                گزارشاموالToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)(22) = False Then
                موجودیاولدورهمقداریToolStripMenuItem1.Enabled = False
            End If
            If dtKarbar.Rows(0)(23) = False Then
                موجودیاولدورهاموالواحدهاToolStripMenuItem.Enabled = False
            End If
            ' From here on the checks read columns by name, so their position in the SELECT list
            ' does not matter.
            If dtKarbar.Rows(0)("entagalamval") = False Then
                نقلوانتقالاموالبینواحدهاToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)("DarkhastKar") = False Then
                درخواستکارToolStripMenuItem.Enabled = False
            End If
            If dtKarbar.Rows(0)("DarKastKharid") = False Then
                درخواستخریدToolStripMenuItem.Enabled = False
            End If
            ' DarKastKharid governs two menu items, this one and the one checked just above.
            If dtKarbar.Rows(0)("DarKastKharid") = False Then
                درخواستخریدToolStripMenuItem1.Enabled = False
            End If
            If dtKarbar.Rows(0)("DarkhastKala") = False Then
                درخواستکالاازانبارToolStripMenuItem.Enabled = False
            End If

            ' DarkhastKala likewise governs two menu items.
            If dtKarbar.Rows(0)("DarkhastKala") = False Then
                درخواستکالاازانبارToolStripMenuItem1.Enabled = False
            End If
        End If

    End Sub


End Class
