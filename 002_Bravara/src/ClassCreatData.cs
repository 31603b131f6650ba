/*
 * Brings an existing SQL Server database up to the tables, columns, views and seed rows the rest
 * of the program reads, by sending a fixed series of T-SQL strings through ClsFunction.FunQry.
 * CreatData first rewrites two text columns. It then asks INFORMATION_SCHEMA whether
 * H_Table_Parvane already has an Ebtal column, and returns at once if it does. Otherwise it adds
 * and widens columns, creates tables, redefines two views and inserts starting rows, in a set
 * order, because later statements select or fill columns that earlier ones add. It adds Ebtal
 * last, so a run that reaches the end is not repeated on the next call.
 */
using System.Data;

namespace Bravara
{
    /// <summary>
    /// Holds only the static CreatData routine and no fields. Everything it reads or changes is the
    /// database reached through ClsFunction and the string ClsFunction.code_dy, so the class can be
    /// used without creating an instance.
    /// </summary>
    public class ClassCreatData
    {

        /// <summary>
        /// Sends one statement per FunQry call, top to bottom, and uses none of the DataTables
        /// returned after the schema check. The only progress marker is the Ebtal column added as
        /// the final step. A run that stops before that step leaves Ebtal absent, so the next call
        /// starts again from the first ALTER and sends statements whose effect may already be in
        /// place. New schema steps therefore belong above the Ebtal step.
        /// </summary>
        public static void CreatData()
        {
            // Scratch holder for the SQL text of the next FunQry call. Each assignment replaces
            // the whole string, and the first assignment comes before any call that passes it, so
            // its empty starting value is never sent.
            string StrChekQ = "";

            //  به جهت تبدیل ی های عربی به فارسی
            ClsFunction.FunQry(false, " update Table_AR_M_Avarez set Name=REPLACE(Name,'ي',N'ی') ");
            // Both REPLACE updates sit above the Ebtal check, so they run on every call, including
            // calls made after the schema is current. Neither has a WHERE clause, so each rewrites
            // every row of its table. A value already free of the replaced letter comes back
            // unchanged, so running them again is harmless to the data.
            ClsFunction.FunQry(false, " update Table_EP_Tarif set FormName=REPLACE(FormName,'ي',N'ی') ");
           
            // Dt1 only receives the result of the schema lookup just below. Nothing but its row
            // count is used.
            DataTable Dt1 = new DataTable();
            // Searches INFORMATION_SCHEMA.COLUMNS for a column named Ebtal on a table named
            // H_Table_Parvane. The filter does not name a schema, so a table with that name in any
            // schema of the current database satisfies it. Ebtal is added only by the last
            // statement of this method, so a match means some earlier call got all the way
            // through.
            Dt1 = ClsFunction.FunQry(false, " SELECT    column_name   FROM INFORMATION_SCHEMA.COLUMNS  where column_name='Ebtal'" +
                                            " and  table_name='H_Table_Parvane' ");
            // One or more matching rows end the method here, and nothing below runs. Zero rows
            // means the upgrade has never finished, so the whole sequence runs. If the Ebtal step
            // at the end were removed or moved earlier, this check would no longer tell a finished
            // run from an unfinished one.
            if (Dt1.Rows.Count > 0) return;


            // Adds a nullable code_dy text column to Table_ER_Zarayeb and, in the five statements
            // that follow, to five Table_ER_ZarayebList tables. A nullable ADD with no default
            // leaves every existing row at NULL. SQL Server appends the new column after the
            // table's existing columns.
            StrChekQ = "ALTER TABLE [dbo].[Table_ER_Zarayeb] ADD  [code_dy] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[Table_ER_ZarayebListElhagBeRosta] ADD  [code_dy] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[Table_ER_ZarayebListGathderakht] ADD  [code_dy] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[Table_ER_ZarayebListhafari] ADD  [code_dy] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[Table_ER_ZarayebListMashagel] ADD  [code_dy] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[Table_ER_ZarayebListTafkikarse] ADD  [code_dy] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            // ArzeshAfzode arrives on Table_AR_Mohasebe_ZirList as nullable nvarchar(50), so
            // existing rows read NULL until written.
            StrChekQ = "ALTER TABLE [dbo].[Table_AR_Mohasebe_ZirList] ADD  [ArzeshAfzode] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            // TTTTT26 here and TTTTT27 next are nvarchar(300). That is wider than the nvarchar(50)
            // used for most added columns in this method, and wide enough for up to 300 UTF-16
            // characters.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane5] ADD  [TTTTT26] [nvarchar](300) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane5] ADD  [TTTTT27] [nvarchar](300) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            // The H_Table_Parvane4 additions begin with TTTT168 through TTTT174, seven columns,
            // and only then add TTTT108 through TTTT167. Each ADD appends, so the table's physical
            // order puts 168–174 ahead of 108–167. Code that reads these columns by name is
            // unaffected. Code that reads them by ordinal sees this order.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT168] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT169] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT170] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT171] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT172] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT173] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT174] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            // Start of the run TTTT108 to TTTT167: sixty columns, each nvarchar(50) NULL, each
            // sent as its own FunQry call. Every existing H_Table_Parvane4 row gets NULL in all of
            // them.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT108] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT109] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT110] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT111] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT112] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT113] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT114] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT115] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT116] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT117] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT118] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT119] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT120] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT121] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT122] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT123] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT124] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT125] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT126] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT127] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT128] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT129] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            // TTTT130 sits in the middle of the run. Like its neighbours it holds at most 50
            // characters, so a longer value must be cut before it is written, or SQL Server
            // rejects the write.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT130] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT131] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT132] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT133] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT134] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT135] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT136] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT137] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT138] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT139] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT140] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT141] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT142] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT143] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT144] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT145] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT146] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT147] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT148] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT149] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT150] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT151] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT152] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT153] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT154] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT155] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT156] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT157] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT158] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT159] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT160] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT161] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT162] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT163] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT164] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT165] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT166] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            // TTTT167 closes the sixty-column run. After it, the last columns of H_Table_Parvane4
            // are TTTT168–TTTT174, then TTTT108–TTTT167, then Ersal, which is added a few
            // statements below.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane4] ADD  [TTTT167] [nvarchar](50) NULL";
            ClsFunction.FunQry(false, StrChekQ);


            // ZaribAvarez is added as NOT NULL with DEFAULT('0'). Because the column is NOT NULL,
            // SQL Server writes the text '0' into every existing row while adding it, which a
            // nullable column with a default would not do. No constraint name is given, so SQL
            // Server generates one.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                      "  ADD   ZaribAvarez  [nvarchar](50)" +
                                      "  NOT NULL DEFAULT('0')    ");

            // NoeAvarez reaches Table_ER_Zarayeb with the same NOT NULL DEFAULT('0') pattern, so
            // existing rows read '0'. It must exist before the ALTER VIEW just below, which
            // selects dbo.Table_ER_Zarayeb.NoeAvarez and would not bind without it.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_Zarayeb" +
                                        "  ADD   NoeAvarez  [nvarchar](50)" +
                                        "  NOT NULL DEFAULT('0')    ");



            // Redefines Table_ER_ZarayebShow as an inner join of Table_ER_ZarayebList and
            // Table_ER_Zarayeb on List.Id = Zarayeb.IdZ. Only Zarayeb rows whose IdZ has a
            // matching list Id appear. Noe comes from the list side, the other columns from
            // Zarayeb. ALTER VIEW requires the view to exist already. The view is redefined once
            // more near the end with code_dy added, and that later text is what a full run leaves
            // in place.
            ClsFunction.FunQry(false, " ALTER VIEW [dbo].[Table_ER_ZarayebShow] AS " +
                                          "SELECT        dbo.Table_ER_Zarayeb.IdZ, dbo.Table_ER_Zarayeb.Id, dbo.Table_ER_ZarayebList.Noe, dbo.Table_ER_Zarayeb.NoeGroh, dbo.Table_ER_Zarayeb.Darsad, dbo.Table_ER_Zarayeb.DateAs, dbo.Table_ER_Zarayeb.DateTa, " +
                                         " dbo.Table_ER_Zarayeb.NoeAvarez" +
                                          " FROM  dbo.Table_ER_ZarayebList INNER JOIN " +
                                          "  dbo.Table_ER_Zarayeb ON dbo.Table_ER_ZarayebList.Id = dbo.Table_ER_Zarayeb.IdZ ");

            // TTT153 is bit, nullable, DEFAULT(0), without WITH VALUES. Rows already in
            // H_Table_Parvane3 therefore get NULL, not 0. Only later inserts that leave the column
            // out receive 0. Compare the NOT NULL Ersal columns below, where every existing row is
            // set to 0.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane3" +
                                      "  ADD   TTT153 [bit] NULL DEFAULT(0) ");

            // Ersal is added to H_Table_Parvane4 through H_Table_Parvane8, one statement per
            // table, always as bit NOT NULL DEFAULT(0). Each table's existing rows start at 0.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane4" +
                                        "  ADD   Ersal [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane5" +
                                       "  ADD   Ersal [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane6" +
                                       "  ADD   Ersal [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane7" +
                                        "  ADD   Ersal [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane8" +
                                      "  ADD   Ersal [bit] NOT NULL DEFAULT(0) ");


            // Ersal2 goes to H_Table_Parvane5 and H_Table_Parvane6, and Ersal3 only to
            // H_Table_Parvane6. All are NOT NULL with default 0, so every existing row starts at
            // 0.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane5" +
                                     "  ADD   Ersal2 [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane6" +
                                     "  ADD   Ersal2 [bit] NOT NULL DEFAULT(0) ");


            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane6" +
                                     "  ADD   Ersal3 [bit] NOT NULL DEFAULT(0) ");


            // Changes TTTTT11 to nvarchar(300) and forbids NULL in it. SQL Server refuses the
            // change if any existing row holds NULL in that column. It also refuses if a stored
            // value is longer than 300 characters. The next statement applies the same rule to
            // TTTTT23.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane5" +
                                      "  ALTER   COLUMN   TTTTT11  [nvarchar](300)NOT NULL ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane5" +
                                      "  ALTER   COLUMN   TTTTT23  [nvarchar](300)NOT NULL ");


            // Same NOT NULL nvarchar(300) change for TTTTTT9 on H_Table_Parvane6. It succeeds only
            // if no row has NULL there.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane6" +
                                     "  ALTER   COLUMN   TTTTTT9  [nvarchar](300)NOT NULL ");


            // TTTTTTT7 on H_Table_Parvane7 becomes nvarchar(300) NOT NULL here. A later statement
            // in this method alters the same column again, to nvarchar(500).
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane7" +
                                     "  ALTER   COLUMN   TTTTTTT7  [nvarchar](300)NOT NULL ");





            // Table_ImageBarcode is keyed on IdKarbar alone, so it holds at most one row per
            // IdKarbar value. imgbarcod uses the image type. TEXTIMAGE_ON [PRIMARY] keeps that
            // large data on the PRIMARY filegroup with the rows. If the table already exists, SQL
            // Server rejects this CREATE.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[Table_ImageBarcode](" +
                                       "	[IdKarbar] [int] NOT NULL," +
                                       "	[imgbarcod] [image] NULL," +
                                        " CONSTRAINT [PK_Table_ImageBarcode] PRIMARY KEY CLUSTERED " +
                                       " (" +
                                       "	[IdKarbar] ASC" +
                                       " )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                       " ) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]");




            // Builds Table_ER_ZarayebParvaneQ and its code_dy default as one string: the CREATE
            // TABLE and the following ALTER TABLE are separated only by whitespace, which T-SQL
            // accepts within one batch. The key is IdZ plus Id without code_dy, so two rows that
            // differ only in code_dy collide. Darsad, Zarib and both ArzeMabar bounds are
            // numeric(5,2), holding values up to 999.99.
            StrChekQ = " CREATE TABLE [dbo].[Table_ER_ZarayebParvaneQ]( " +
                        "	[IdZ] [smallint] NOT NULL, " +
                        "		[Id] [smallint] NOT NULL, " +
                        "		[Karbari] [smallint] NULL, " +
                        "		[Tabage] [nvarchar](100) NULL, " +
                        "		[DateAs] [nvarchar](10) NULL, " +
                        "		[DateTa] [nvarchar](10) NULL, " +
                        "		[Darsad] [numeric](5, 2) NULL, " +
                        "		[Zarib] [numeric](5, 2) NULL, " +
                        "		[ArzeMabarAz] [numeric](5, 2) NULL, " +
                        "		[ArzeMabarTa] [numeric](5, 2) NULL, " +
                        "		[Sharh] [nvarchar](500) NULL, " +
                        "		[code_dy] [nvarchar](50) NOT NULL, " +
                        "	 CONSTRAINT [PK_Table_ER_ZarayebParvaneQ] PRIMARY KEY CLUSTERED  " +
                        "	( " +
                        "		[IdZ] ASC, " +
                        "		[Id] ASC " +
                        "	)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " +
                        "	) ON [PRIMARY] " +
                        "	 ALTER TABLE [dbo].[Table_ER_ZarayebParvaneQ] ADD  CONSTRAINT [DF_Table_ER_ZarayebParvaneQ_code_dy]  DEFAULT ('') FOR [code_dy] ";



            // Sends the combined CREATE plus default batch. After it, an insert that omits code_dy
            // stores the empty string, because the column is NOT NULL with DEFAULT ('').
            ClsFunction.FunQry(false, StrChekQ);






            // H_Table_Parvane8 is keyed on Id plus code_a, code_sh, code_b, code_da and code_dy,
            // so one Id can appear once for each combination of those codes. The five DEFAULT
            // ((0)) constraints give nvarchar columns an integer 0, which SQL Server stores as the
            // text '0'. Each ALTER follows ") ON [PRIMARY]" or "FOR [...]" with no space between;
            // the closing bracket ends the token, so the batch still parses.
            StrChekQ = " CREATE TABLE [dbo].[H_Table_Parvane8](" +
                                "[Id] [numeric](18, 0) NOT NULL," +
                                "[code_a] [nvarchar](10) NOT NULL," +
                                "[code_sh] [nvarchar](10) NOT NULL," +
                                "[code_b] [nvarchar](10) NOT NULL," +
                                "[code_da] [nvarchar](10) NOT NULL," +
                                "[code_dy] [nvarchar](50) NOT NULL," +
                                "[Onvan] [nvarchar](50) NULL," +
                                "[CodeP] [nvarchar](50) NULL," +
                                "[BazdidKonande] [nvarchar](50) NULL," +
                                "[DateB] [nvarchar](10) NULL," +
                                "[Khadamat] [nvarchar](50) NULL," +
                                "[ManbaeMABKH] [nvarchar](50) NULL," +
                                "[MahaleVariz] [nvarchar](50) NULL," +
                                "[EstelamAMZ] [nvarchar](50) NULL," +
                                "[PeshraftFiziki] [nvarchar](4) NULL," +
                                "[Mofad99] [nvarchar](50) NULL," +
                                "[Formha16] [nvarchar](50) NULL," +
                                "[SharhKh] [nvarchar](50) NULL," +
                                "[MizanAvarez] [nvarchar](50) NULL," +
                                "[MizanTakhfif] [nvarchar](50) NULL," +
                                "[MizanVarizi] [nvarchar](50) NULL," +
                                "[MohasebeABKH] [nvarchar](50) NULL," +
                                "[NameFE] [nvarchar](50) NULL," +
                                "[Mobile] [nvarchar](50) NULL," +
                                "[ArzyabiNSNA] [nvarchar](50) NULL," +
                                " CONSTRAINT [PK_H_Table_Parvane8] PRIMARY KEY CLUSTERED" +
                                "(" +
                                "[Id] ASC," +
                                "[code_a] ASC," +
                                "[code_sh] ASC," +
                                "[code_b] ASC," +
                                "[code_da] ASC," +
                                "[code_dy] ASC" +
                                ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                ") ON [PRIMARY]" +
 
                                "ALTER TABLE [dbo].[H_Table_Parvane8] ADD  CONSTRAINT [DF_H_Table_Parvane8_code_a]  DEFAULT ((0)) FOR [code_a]" +

                                "ALTER TABLE [dbo].[H_Table_Parvane8] ADD  CONSTRAINT [DF_H_Table_Parvane8_code_sh]  DEFAULT ((0)) FOR [code_sh]" +

                                "ALTER TABLE [dbo].[H_Table_Parvane8] ADD  CONSTRAINT [DF_H_Table_Parvane8_code_b]  DEFAULT ((0)) FOR [code_b]" +

                                "ALTER TABLE [dbo].[H_Table_Parvane8] ADD  CONSTRAINT [DF_H_Table_Parvane8_code_da]  DEFAULT ((0)) FOR [code_da]" +

                                "ALTER TABLE [dbo].[H_Table_Parvane8] ADD  CONSTRAINT [DF_H_Table_Parvane8_code_dy]  DEFAULT ((0)) FOR [code_dy]";



            // Sends the H_Table_Parvane8 batch. PeshraftFiziki is only nvarchar(4): a
            // four-character value such as "100%" fits, but a five-character value such as "12.5%"
            // is refused.
            ClsFunction.FunQry(false, StrChekQ);



            // TTTTTTT43 is added to H_Table_Parvane7 as nullable nvarchar(50).
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane7] ADD  [TTTTTTT43] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);




            // Begins a series of additions to H_Table_Parvane, one column per statement. Most are
            // nvarchar(50) NULL; DateFani is nvarchar(10) and FileImage2 is image. Every existing
            // row gets NULL in each, and the columns are appended in the order sent.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [NoeSanad] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [ShomareFani] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // DateFani is nvarchar(10). A date written with slashes, such as 1400/01/01, is
            // exactly ten characters and fits, which is the same shape the seed rows later in this
            // method use for their DateAs values.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [DateFani] [nvarchar](10) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            // CodeRahgiri and FileNmae2 follow as nvarchar(50) NULL, placed after DateFani in the
            // column order.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [CodeRahgiri] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [FileNmae2] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            // FileImage2 is an image column for binary content. It is appended right after
            // FileNmae2 from the statement above.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [FileImage2] [image] NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // From here the statements add the Sh_Parvane…/Sh_Emza… pairs and the Name_… columns.
            // All are nvarchar(50) NULL, so values longer than fifty characters are refused on
            // write.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_ParvaneMemari] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_EmzaMemari] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_ParvaneMekaniki] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_EmzaMekaniki] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_ParvaneBarg] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_EmzaBarg] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Name_Memari] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Name_Mekaniki] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Name_Barg] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_Tamas1] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_Tamas2] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // Code_Nosazi and Sh_ParvandeN continue the same nullable nvarchar(50) pattern on
            // H_Table_Parvane.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Code_Nosazi] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_ParvandeN] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // Name_TSaze, Sh_ParavneTsaze and Sh_EmzaTsaze form another name/number/number triple,
            // all nullable nvarchar(50).
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Name_TSaze] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_ParavneTsaze] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_EmzaTsaze] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // Name_Nagshebardar, Sh_PNagshebardar and Sh_ENagshebardar are the next triple, added
            // in that order.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Name_Nagshebardar] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_PNagshebardar] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Sh_ENagshebardar] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // The *_Nazer columns come in threes per prefix (X_Nazer, ShX_Nazer, EmX_Nazer) for
            // Memar, Mekanik, Barg and Saze. Mojri, ShMojri and EmMojri follow with the same
            // shape. All are nvarchar(50) NULL.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Memar_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [ShMemar_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [EmMemar_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Mekanik_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [ShMekanik_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [EmMekanik_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Barg_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [ShBarg_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [EmBarg_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Saze_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [ShSaze_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [EmSaze_Nazer] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            // Mojri, ShMojri and EmMojri end this group of H_Table_Parvane additions. After them
            // the method moves on to the columns ending in 3.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Mojri] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [ShMojri] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [EmMojri] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);







            /// برای ایجاد مالک سوم در ساختمان


            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [FName3] [nvarchar]" +
                        " (50) NULL";
            // The ten columns ending in 3, from FName3 to noeMelkiyat3, each get their own
            // statement as nvarchar(50) NULL. The text is split across three string pieces, so the
            // type reads " [nvarchar]" followed by " (50)". SQL Server accepts whitespace before
            // the length, so this is plain nvarchar(50).
            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [LName3] [nvarchar]" +
                        " (50)NULL";
            // Here the pieces join as "(50)NULL" with no space. The closing parenthesis ends the
            // token, so this parses the same as the other nine.
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [Farzand3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [nameVakil3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [ShVekalat3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [ShShenasnameM3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [SadreAs3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [ShMeli3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [Sh_Tamas3] [nvarchar]" +
                        " (50) NULL";
            // Sh_Tamas3 extends the Sh_Tamas1/Sh_Tamas2 pair added earlier to H_Table_Parvane. It
            // is nullable nvarchar(50).
            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE  H_Table_Parvane ADD" +
                        " [noeMelkiyat3] [nvarchar]" +
                        " (50) NULL";
            ClsFunction.FunQry(false, StrChekQ);






            // Im2 gives H_Table_Parvane2 a nullable image column for binary content.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [Im2] [image] NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // TT25 through TT32 state neither NULL nor NOT NULL, so their nullability follows SQL
            // Server's session null-default setting rather than the statement. From TT33 onward,
            // NULL is written explicitly.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT25] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);



            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT26] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT27] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT28] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT29] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT30] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT31] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT32] [nvarchar](50) ";

            ClsFunction.FunQry(false, StrChekQ);

            // TT33 and TT34 start as nvarchar(300) NULL. The two ALTER COLUMN statements after
            // TT55 widen both to nvarchar(500). Widening never truncates, so stored values
            // survive.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT33] [nvarchar](300) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT34] [nvarchar](300) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT35] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // TT36 through TT55 are twenty more nullable nvarchar(50) columns appended to
            // H_Table_Parvane2, one statement each.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT36] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT37] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT38] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT39] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT40] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT41] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT42] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT43] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT44] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT45] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT46] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT47] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT48] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT49] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT50] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT51] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT52] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT53] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT54] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane2] ADD  [TT55] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            // Widens TT33 to nvarchar(500) and states NULL explicitly, so the column stays
            // nullable whatever the session default is.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane2" +
                                   "  ALTER   COLUMN   TT33  [nvarchar](500) NULL ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane2" +
                                      "  ALTER   COLUMN   TT34  [nvarchar](500) NULL ");



            // H_Table_Parvane3 gets TTT94 through TTT151, fifty-eight nullable nvarchar(50)
            // columns, then Mabalaghe_Kharid, Sayeir and TTT152, in that order. Each ADD appends,
            // so that is the column order left in the table.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT94] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT95] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT96] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT97] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT98] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT99] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT100] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT101] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT102] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT103] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT104] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT105] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT106] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT107] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT108] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT109] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT110] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT111] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT112] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT113] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT114] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT115] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT116] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT117] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT118] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT119] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT120] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT121] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            // TTT122 is mid-run. As with its neighbours, existing rows read NULL here until
            // written.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT122] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT123] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT124] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT125] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT126] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT127] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT128] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT129] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT130] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT131] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT132] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT133] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT134] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT135] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT136] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT137] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT138] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT139] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT140] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT141] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT142] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT143] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT144] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT145] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT146] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT147] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT148] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT149] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT150] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT151] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            // Mabalaghe_Kharid and Sayeir are added between TTT151 and TTT152, so in the table's
            // column order TTT152 comes after them, not directly after TTT151.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [Mabalaghe_Kharid] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [Sayeir] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane3] ADD  [TTT152] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            // Widens TTT93 on H_Table_Parvane3, and in the next two statements TTTT107 on
            // H_Table_Parvane4 and TTTTTT15 on H_Table_Parvane6, to nvarchar(500). Each states
            // NULL explicitly, so the column is nullable afterwards even if it was NOT NULL
            // before.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane3" +
                                    "  ALTER   COLUMN   TTT93  [nvarchar](500) NULL ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane4" +
                                    "  ALTER   COLUMN   TTTT107  [nvarchar](500) NULL ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane6" +
                                    "  ALTER   COLUMN   TTTTTT15  [nvarchar](500) NULL ");




            // TTTTTTT44 through TTTTTTT47 are nullable nvarchar(50) columns on H_Table_Parvane7.
            // TTTTTTT48, added last in this group, is only nvarchar(10).
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane7] ADD  [TTTTTTT44] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane7] ADD  [TTTTTTT45] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane7] ADD  [TTTTTTT46] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane7] ADD  [TTTTTTT47] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane7] ADD  [TTTTTTT48] [nvarchar](10) NULL";

            ClsFunction.FunQry(false, StrChekQ);

            // TTTTTTT42 on H_Table_Parvane7 is widened to nvarchar(500) and made nullable
            // explicitly.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane7" +
                                      "  ALTER  COLUMN   TTTTTTT42  [nvarchar](500) NULL ");

            // Table_Avarez_Daryaft is keyed on Id, IdAvarez and code_dy together, so one Id may
            // repeat under a different IdAvarez or code_dy. The DEFAULT ((0)) on nvarchar code_dy
            // stores the text '0' when an insert omits it. Mablagh, IDBank and IDShobe are
            // numeric(18,0), whole numbers of up to 18 digits. TAvarez is appended near the end of
            // the method.
            StrChekQ = " CREATE TABLE [dbo].[Table_Avarez_Daryaft](" +
                                        "	[Id] [numeric](18, 0) NOT NULL," +
                                        "	[IdAvarez] [numeric](18, 0) NOT NULL," +
                                        "	[code_dy] [nvarchar](50) NOT NULL," +
                                        "	[Tarikh] [nvarchar](10) NULL," +
                                        "	[Mablagh] [numeric](18, 0) NULL," +
                                        "	[IDBank] [numeric](18, 0) NULL," +
                                        "	[IDShobe] [numeric](18, 0) NULL," +
                                        "	[ShomareFish] [nvarchar](50) NULL," +
                                        "	[Sharh] [nvarchar](300) NULL," +
                                        " CONSTRAINT [PK_Table_Avarez_Daryaft] PRIMARY KEY CLUSTERED " +
                                        "( " +
                                        "	[Id] ASC," +
                                        "	[IdAvarez] ASC," +
                                        "	[code_dy] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " +
                                        ") ON [PRIMARY] " +
                                        " ALTER TABLE [dbo].[Table_Avarez_Daryaft] ADD  CONSTRAINT [DF_Table_Avarez_Daryaft_code_dy]  DEFAULT ((0)) FOR [code_dy] ";
            ClsFunction.FunQry(false, StrChekQ);




            // Table_Setting has Id as its whole key and fourteen nullable bit columns. Every one
            // of those columns, and Id, defaults to 1 through unnamed constraints, which SQL
            // Server names itself. An insert that omits everything gets Id 1 and all flags 1; a
            // second such insert collides on the key. An explicit NULL is stored as NULL, not 1.
            StrChekQ = " CREATE TABLE [dbo].[Table_Setting](" +
                                        "	[Id] [numeric](18, 0) NOT NULL ," +
                                        "	[TakF1] [bit] NULL," +
                                        "	[TakF2] [bit] NULL," +
                                        "	[TakF3] [bit] NULL," +
                                        "	[TakF4] [bit] NULL," +
                                        "	[PayF1] [bit] NULL," +
                                        "	[PayF2] [bit] NULL," +
                                        "	[PayF3] [bit] NULL," +
                                        "	[PayF4] [bit] NULL," +
                                        "	[KhF1] [bit] NULL," +
                                        "	[KhF2] [bit] NULL," +
                                        "	[N_A4] [bit] NULL," +
                                        "	[N_A5] [bit] NULL," +
                                        "	[ChapD] [bit] NULL," +
                                        "	[KolDeh] [bit] NULL," +
                                        " CONSTRAINT [PK_Table_Setting] PRIMARY KEY CLUSTERED" +
                                        "(" +
                                        "	[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]" +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [Id] " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [TakF1] " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [TakF2] " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [TakF3] " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [TakF4] " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [PayF1] " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [PayF2]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [PayF3]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [PayF4]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [KhF1]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [KhF2]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [N_A4]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [N_A5]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [ChapD]  " +
                                        "ALTER TABLE [dbo].[Table_Setting] ADD DEFAULT (1) for [KolDeh]  ";


            // Sends the Table_Setting batch. Serial_Parvane and ZaribFlag are appended to this
            // table near the end of the method.
            ClsFunction.FunQry(false, StrChekQ);



            // H_Table_ParvaneForm is keyed on code_dy, NameForm and Id. CodeMeli is NOT NULL
            // nvarchar(10) with no default, so every insert must supply it. FileWord is an image
            // column, stored on PRIMARY through TEXTIMAGE_ON.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[H_Table_ParvaneForm]" +
                                      "(" +
                                      "	[code_dy] [nvarchar](50) NOT NULL," +
                                      "	[NameForm] [nvarchar](200) NOT NULL," +
                                      "	[CodeMeli] [nvarchar](10) NOT NULL," +
                                      "	[Id] [numeric](18, 0) NOT NULL," +
                                      "	[Date] [nvarchar](10) NULL," +
                                      "	[Idkhanevar] [int] NULL," +
                                      "	[IdShakh] [int] NULL," +
                                      "	[IdZamin] [int] NULL," +
                                      "	[NameShakhs] [nvarchar](50) NULL," +
                                      "	[FamiliShakhs] [nvarchar](50) NULL," +
                                      "	[sharh] [nvarchar](500) NULL," +
                                      "	[FileWord] [image] NULL," +
                                      " CONSTRAINT [PK_H_Table_ParvaneForm] PRIMARY KEY CLUSTERED " +
                                      "(" +
                                      "	[code_dy] ASC," +
                                      "	[NameForm] ASC," +
                                      "	[Id] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ");



            // Noe is added to H_Table_ParvaneForm as int NOT NULL DEFAULT(0), so existing rows
            // read 0.
            ClsFunction.FunQry(false, "  ALTER  TABLE  H_Table_ParvaneForm" +
                                   "  ADD   Noe    int" +
                                   "  NOT NULL DEFAULT(0)    ");

            // IdAVarez is added to H_Table_Parvane as int NOT NULL DEFAULT(0). Every existing row
            // gets 0, and later inserts that omit it also get 0.
            ClsFunction.FunQry(false, "  ALTER  TABLE  H_Table_Parvane" +
                                   "  ADD   IdAVarez    int" +
                                   "  NOT NULL DEFAULT(0)    ");




            // Table_ER_Zarayeb is keyed on IdZ plus Id. Darsad is decimal(18,2). DateAs and DateTa
            // are nchar(10), which is fixed width: a shorter string is padded with spaces to ten
            // characters, so '' is stored as ten spaces. If the table already exists, SQL Server
            // rejects this CREATE.
            ClsFunction.FunQry(false, "   CREATE TABLE [dbo].[Table_ER_Zarayeb](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[NoeGroh] [smallint] NULL," +
                                        "[Darsad] [decimal](18, 2) NULL," +
                                        "[DateAs] [nchar](10) NULL," +
                                        "[DateTa] [nchar](10) NULL," +
                                        "[Shath] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_Zarayeb] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]  ");


            // Table_ER_ZarayebList is keyed on a smallint Id, so ids run up to 32767. The seed
            // inserts further down give five values per row, the fifth for the Active column added
            // to this table earlier in the method.
            ClsFunction.FunQry(false, "   CREATE TABLE [dbo].[Table_ER_ZarayebList]([Id] [smallint] NOT NULL,[Noe] [smallint] NULL,[Name] [nvarchar](200) NULL,[Sharh] [nvarchar](200) NULL, CONSTRAINT [PK_Table_ER_ZarayebList] PRIMARY KEY CLUSTERED " +
                                        "( [Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]  ");


            // Table_ER_ZarayebListAtash is the first of several Table_ER_ZarayebList… tables that
            // share the IdZ plus Id key and a pair of nchar(10) date columns. TMasahatTaA keeps
            // two decimals. TMabAt is numeric(18,0), whole numbers only.
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListAtash](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[CoKA] [smallint] NULL," +
                                        "[TDateAsA] [nchar](10) NULL," +
                                        "[TDateTaA] [nchar](10) NULL," +
                                        "[TMasahatTaA] [decimal](18, 2) NULL," +
                                        "[TMabAt] [numeric](18, 0) NULL," +
                                        "[TSharhA] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_ZarayebListAtash] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]   ");



            // Table_ER_ZarayebListMashagel keeps only dates, a numeric(18,2) TZarib and a text
            // note per IdZ/Id pair.
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListMashagel](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[TDateAsA] [nchar](10) NULL," +
                                        "[TDateTaA] [nchar](10) NULL," +
                                        "[TZarib] [numeric](18, 2) NULL," +
                                        "[TSharhA] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_ZarayebListMashagel] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]   ");


            // Table_ER_ZarayebListElhagBeRosta adds a TMetrashAs/TMetrashTa range as decimal(18,2)
            // next to its TZarib.
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListElhagBeRosta](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[TDateAsA] [nchar](10) NULL," +
                                        "[TDateTaA] [nchar](10) NULL," +
                                        "[TMetrashAs] [decimal](18, 2) NULL," +
                                        "[TMetrashTa] [decimal](18, 2) NULL," +
                                        "[TZarib] [numeric](18, 2) NULL," +
                                        "[TSharhA] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_ZarayebListElhagBeRosta] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]   ");



            // Table_ER_ZarayebListGathderakht stores a TMOhitBAs/TMOhitBTa range as six-digit
            // whole numbers, 0 to 999999, plus TMabAsle and TMabJarime as whole numbers of up to
            // 15 digits. The four seed rows below fill it.
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListGathderakht](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[TDateAsA] [nchar](10) NULL," +
                                        "[TDateTaA] [nchar](10) NULL," +
                                        "[TMOhitBAs] [decimal](6, 0) NULL," +
                                        "[TMOhitBTa] [numeric](6, 0) NULL," +
                                        "[TMabAsle] [decimal](15, 0) NULL," +
                                        "[TMabJarime] [numeric](15, 0) NULL," +
                                        "[TSharhGderakht] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_ZarayebListGathderakht] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]   ");




            // Table_ER_ZarayebListTafkikarse requires Noe (NOT NULL). TDarsadTafkikarse starts as
            // numeric(3,2), which holds at most 9.99; a later ALTER widens it to numeric(5,2).
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListTafkikarse](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[Noe] [smallint] NOT NULL," +
                                        "[TDateAsA] [nchar](10) NULL," +
                                        "[TDateTaA] [nchar](10) NULL," +
                                        "[TMetrazAs] [decimal](6, 0) NULL," +
                                        "[TMetrazTa] [numeric](6, 0) NULL," +
                                        "[TDarsadTafkikarse] [numeric](3, 2) NULL," +
                                        "[TSharhTafkikarse] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_ZarayebListTafkikarse] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]   ");


            // Table_ER_ZarayebListhafari also requires Noe. TMabMetr is decimal(12,0), whole
            // numbers of up to 12 digits.
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListhafari](" +
                                      "[IdZ] [smallint] NOT NULL," +
                                      "[Id] [smallint] NOT NULL," +
                                      "[Noe] [smallint] NOT NULL," +
                                      "[TDateAsA] [nchar](10) NULL," +
                                      "[TDateTaA] [nchar](10) NULL," +
                                      "[TMabMetr] [decimal](12, 0) NULL," +
                                      "[TSharhhafari] [nvarchar](200) NULL," +
                                      " CONSTRAINT [PK_Table_ER_ZarayebListhafari] PRIMARY KEY CLUSTERED " +
                                      "(" +
                                      "[IdZ] ASC," +
                                      "[Id] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY]   ");

            // Seeds the first of four bands under IdZ 10. INSERT ... SELECT without a column list
            // fills columns by position, not by the aliases, so the nine values land in the nine
            // columns declared in the CREATE above, in order. TMabJarime is computed in SQL:
            // 5*4000000 stores 20000000 for the perimeter band 0–40.
            ClsFunction.FunQry(false, "   insert into  Table_ER_ZarayebListGathderakht" +
                                      "  select 10 as  IdZ, 1 as  Id,'1401/01/01' as TDateAsA,'' as  TDateTaA," +
                                      "0 as TMOhitBAs,40  as  TMOhitBTa,4000000  as TMabAsle,5*4000000 as  TMabJarime,"+
                                      "'' as TSharhGderakht "); 

            // Second band, TMOhitBAs 41 to TMOhitBTa 70: base 5000000 and TMabJarime 5*5000000 =
            // 25000000.
            ClsFunction.FunQry(false, "   insert into  Table_ER_ZarayebListGathderakht" +
                                      "  select 10 as  IdZ, 2 as  Id,'1401/01/01' as TDateAsA,'' as  TDateTaA," +
                                      "41 as TMOhitBAs,70  as  TMOhitBTa,5000000  as TMabAsle,5*5000000 as  TMabJarime," +
                                      "'' as TSharhGderakht ");

            // Third band, 71 to 90: base 6000000 and TMabJarime 5*6000000 = 30000000.
            ClsFunction.FunQry(false, "   insert into  Table_ER_ZarayebListGathderakht" +
                                      "  select 10 as  IdZ, 3 as  Id,'1401/01/01' as TDateAsA,'' as  TDateTaA," +
                                      "71 as TMOhitBAs,90  as  TMOhitBTa,6000000  as TMabAsle,5*6000000 as  TMabJarime," +
                                      "'' as TSharhGderakht");

            // Last band, from 91 up to 999999, the largest value numeric(6,0) can hold. Base and
            // TMabJarime repeat the third band: 6000000 and 30000000. All four bands share DateAs
            // '1401/01/01' and an empty TDateTaA.
            ClsFunction.FunQry(false, "   insert into  Table_ER_ZarayebListGathderakht" +
                                      "  select 10 as  IdZ, 4 as  Id,'1401/01/01' as TDateAsA,'' as  TDateTaA," +
                                      "91 as TMOhitBAs,999999  as  TMOhitBTa,6000000  as TMabAsle,5*6000000 as  TMabJarime," +
                                      "'' as TSharhGderakht");


            // Table_ER_ZarayebLisParvaneAlmosana keeps a TZibanaAs/TZibanaTa range as
            // decimal(18,2) and a whole-number amount TMabPz for each IdZ/Id pair.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_ER_ZarayebLisParvaneAlmosana](" +
                                  "[IdZ] [smallint] NOT NULL," +
                                  "[Id] [smallint] NOT NULL," +
                                  "[TDateAsPA] [nchar](10) NULL," +
                                  "[TDateTaPA] [nchar](10) NULL," +
                                  "[TZibanaAs] [decimal](18, 2) NULL," +
                                  "[TZibanaTa] [decimal](18, 2) NULL," +
                                  "[TMabPz] [numeric](18, 0) NULL," +
                                  "[TSharhPA] [nvarchar](200) NULL," +
                                   "CONSTRAINT [PK_Table_ER_ZarayebLisParvaneAlmosana] PRIMARY KEY CLUSTERED " +
                                  "(" +
                                  "[IdZ] ASC," +
                                  "[Id] ASC" +
                                  ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                  ") ON [PRIMARY] ");



            // Table_ER_ZarayebListTagirkarbari pairs two smallint codes, CoKF and CoKD, with a
            // decimal(18,2) TDarsadTa and an nchar(10) date range.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_ER_ZarayebListTagirkarbari](" +
                                    "[IdZ] [smallint] NOT NULL," +
                                    "[Id] [smallint] NOT NULL," +
                                    "[CoKF] [smallint] NULL," +
                                    "[CoKD] [smallint] NULL," +
                                    "[TDarsadTa] [decimal](18, 2) NULL," +
                                    "[TDateAsTa] [nchar](10) NULL," +
                                    "[TDateTaTa] [nchar](10) NULL," +
                                    "[TSharhTa] [nvarchar](200) NULL," +
                                    "CONSTRAINT [PK_Table_ER_ZarayebListTagirkarbari] PRIMARY KEY CLUSTERED" +
                                    "(" +
                                    "[IdZ] ASC," +
                                    "[Id] ASC" +
                                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                    ") ON [PRIMARY] ");


            // Table_ER_ZarayebListFaaliyat stores CoVs with a decimal(18,2) amount TMabSVs and a
            // date range.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_ER_ZarayebListFaaliyat](" +
                                        "[IdZ] [smallint] NOT NULL," +
                                        "[Id] [smallint] NOT NULL," +
                                        "[CoVs] [smallint] NULL," +
                                        "[TMabSVs] [decimal](18, 2) NULL," +
                                        "[TDateAsVs] [nchar](10) NULL," +
                                        "[TDateTaVs] [nchar](10) NULL," +
                                        "[TSharhVs] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_Table_ER_ZarayebListFaaliyat] PRIMARY KEY CLUSTERED" +
                                        "(" +
                                        "[IdZ] ASC," +
                                        "[Id] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]  ");





            // Table_ER_ZarayebListTablo stores CoNt with a decimal(18,2) TZaribt and a date range.
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_ER_ZarayebListTablo](" +
                                      "[IdZ] [smallint] NOT NULL," +
                                      "[Id] [smallint] NOT NULL," +
                                      "[CoNt] [smallint] NULL," +
                                      "[TZaribt] [decimal](18, 2) NULL," +
                                      "[TDateAsT] [nchar](10) NULL," +
                                      "[TDateTaT] [nchar](10) NULL," +
                                      "[TSharhT] [nvarchar](200) NULL," +
                                       "CONSTRAINT [PK_Table_ER_ZarayebListTablo] PRIMARY KEY CLUSTERED" +
                                      "(" +
                                      "[IdZ] ASC," +
                                      "[Id] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY] ");



            // Table_ER_ZarayebListMashin stores IdM with a whole-number TmabSa and a date range.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_ER_ZarayebListMashin](" +
                                       "[IdZ] [smallint] NOT NULL," +
                                       "[Id] [smallint] NOT NULL," +
                                       "[IdM] [smallint] NULL," +
                                       "[TmabSa] [numeric](18, 0) NULL," +
                                       "[TDateAsM] [nchar](10) NULL," +
                                       "[TDateTaM] [nchar](10) NULL," +
                                       "[TSharhM] [nvarchar](200) NULL," +
                                       " CONSTRAINT [PK_Table_ER_ZarayebListMashin] PRIMARY KEY CLUSTERED" +
                                       "(" +
                                       "[IdZ] ASC," +
                                       "[Id] ASC" +
                                       ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                       ") ON [PRIMARY]  ");





            // Table_ER_ZarayebListJVN stores CoVn with a whole-number TmabJVn and a date range.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_ER_ZarayebListJVN](" +
                                      "[IdZ] [smallint] NOT NULL," +
                                      "[Id] [smallint] NOT NULL," +
                                      "[CoVn] [smallint] NULL," +
                                      "[TmabJVn] [numeric](18, 0) NULL," +
                                      "[TDateAsVn] [nchar](10) NULL," +
                                      "[TDateTaVn] [nchar](10) NULL," +
                                      "[TSharhVn] [nvarchar](200) NULL," +
                                      "CONSTRAINT [PK_Table_ER_ZarayebListJVN] PRIMARY KEY CLUSTERED" +
                                      "(" +
                                      "[IdZ] ASC," +
                                      "[Id] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY] ");




            // Adds code_dy as NOT NULL DEFAULT('') to seven tables in turn: JVN, Mashin, Tablo,
            // Faaliyat, Tagirkarbari, LisParvaneAlmosana and Atash. Because it is NOT NULL, every
            // existing row receives the empty string. Their primary keys stay IdZ plus Id, so
            // code_dy does not separate rows for uniqueness.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebListJVN" +
                                "  ADD  code_dy   nvarchar(50)" +
                                "  NOT NULL DEFAULT('')    ");




            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebListMashin" +
                                     "  ADD  code_dy   nvarchar(50)" +
                                     "  NOT NULL DEFAULT('')    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebListTablo" +
                                   "  ADD  code_dy   nvarchar(50)" +
                                   "  NOT NULL DEFAULT('')    ");



            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebListFaaliyat" +
                                   "  ADD  code_dy   nvarchar(50)" +
                                   "  NOT NULL DEFAULT('')    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebListTagirkarbari" +
                               "  ADD  code_dy   nvarchar(50)" +
                               "  NOT NULL DEFAULT('')    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebLisParvaneAlmosana" +
                              "  ADD  code_dy   nvarchar(50)" +
                              "  NOT NULL DEFAULT('')    ");



            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebListAtash" +
                                 "  ADD  code_dy   nvarchar(50)" +
                                 "  NOT NULL DEFAULT('')    ");



            // ZPBH and then ZPSH are added to Table_ER_ZarayebParvane as numeric(18,2) NOT NULL
            // DEFAULT(0), so existing rows read 0.00. The statement assumes the table already
            // exists.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebParvane" +
                                "  ADD   ZPBH    numeric(18, 2)" +
                                "  NOT NULL DEFAULT(0)    ");

            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebParvane" +
                                "  ADD   ZPSH    numeric(18, 2)" +
                                "  NOT NULL DEFAULT(0)    ");


            // code_dy joins Table_ER_ZarayebParvane as NOT NULL DEFAULT(''), filling existing rows
            // with the empty string.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ZarayebParvane" +
                                "  ADD  code_dy   nvarchar(50)" +
                                "  NOT NULL DEFAULT('')    ");



            // Arzesh is bit NOT NULL DEFAULT(1), so every existing Table_AR_M_Avarez row becomes 1
            // when the column is added.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_M_Avarez" +
                                "  ADD  Arzesh   bit" +
                                "  NOT NULL DEFAULT(1)    ");



            // Active gets a named default, D_Table_AR_M_Avarez_Active, and WITH VALUES. For a NOT
            // NULL column, existing rows receive the default in any case, so every current row
            // reads 1.
            StrChekQ = " ALTER TABLE [dbo].[Table_AR_M_Avarez] ADD  [Active] [bit]NOT NULL CONSTRAINT [D_Table_AR_M_Avarez_Active] DEFAULT (1) WITH VALUES";
            ClsFunction.FunQry(false, StrChekQ);

            // Active must exist on Table_ER_ZarayebList before the seed inserts below, which
            // supply it as a fifth value. Existing rows read 1.
            StrChekQ = " ALTER TABLE [dbo].[Table_ER_ZarayebList] ADD  [Active] [bit]NOT NULL CONSTRAINT [D_Table_ER_ZarayebList_Active] DEFAULT (1) WITH VALUES";
            ClsFunction.FunQry(false, StrChekQ);


            // Table_ER_ArzeshMamelat is keyed on Id alone. Mab is decimal(18,0), whole numbers
            // only. DateAs and DateTa here are nvarchar(10), not nchar, so they are not
            // space-padded.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_ER_ArzeshMamelat](" +
                                    "[Id] [smallint] NOT NULL," +
                                    "[GrohRosta] [smallint] NULL," +
                                    "[Noe] [smallint] NULL," +
                                    "[Name] [nvarchar](200) NULL," +
                                    "[Sharh] [nvarchar](200) NULL," +
                                    "[Mab] [decimal](18, 0) NULL," +
                                    "[DateAs] [nvarchar](10) NULL," +
                                    "[DateTa] [nvarchar](10) NULL," +
                                    " CONSTRAINT [PK_Table_ER_ArzeshMamelat] PRIMARY KEY CLUSTERED" +
                                    "(" +
                                    "[Id] ASC" +
                                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                    ") ON [PRIMARY]  ");




            // Adds two range sets to Table_ER_ArzeshMamelat: TAsArzMabar/TTaArzMabar as int with
            // TZaArzMabar as numeric(18,2), then the same three with suffix 2. All are NOT NULL
            // DEFAULT(0), so existing rows get 0 in each.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                                "  ADD   TAsArzMabar    int" +
                                "  NOT NULL DEFAULT(0)    ");

            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                               "  ADD   TTaArzMabar    int" +
                               "  NOT NULL DEFAULT(0)    ");

            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                               "  ADD   TZaArzMabar    numeric(18, 2)" +
                               "  NOT NULL DEFAULT(0)    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                               "  ADD   TAsArzMabar2    int" +
                               "  NOT NULL DEFAULT(0)    ");

            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                               "  ADD   TTaArzMabar2    int" +
                               "  NOT NULL DEFAULT(0)    ");

            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                               "  ADD   TZaArzMabar2    numeric(18, 2)" +
                               "  NOT NULL DEFAULT(0)    ");


            // code_dy joins Table_ER_ArzeshMamelat as NOT NULL DEFAULT(''). The key stays Id
            // alone.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_ArzeshMamelat" +
                               "  ADD  code_dy   nvarchar(50)" +
                               "  NOT NULL DEFAULT('')    ");



            // ShPelak, Bakh, Gatae and Hoze are added to Table_ER_Zamin, one statement each, as
            // NOT NULL DEFAULT(''), so existing rows hold ''. All four must exist before
            // View_Khanevar_Zamin is redefined below, because that view selects them.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_Zamin" +
                               "  ADD   ShPelak  [nvarchar](50)" +
                               "  NOT NULL DEFAULT('')    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_Zamin" +
                               "  ADD   Bakh  [nvarchar](50)" +
                               "  NOT NULL DEFAULT('')    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_Zamin" +
                               "  ADD   Gatae  [nvarchar](50)" +
                               "  NOT NULL DEFAULT('')    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_ER_Zamin" +
                               "  ADD   Hoze  [nvarchar](50)" +
                               "  NOT NULL DEFAULT('')    ");





            // Table_AR_Am_Ayan_Sakhteman is keyed on Id plus CodeArzesh, and all numeric columns
            // are bigint. The sixteen inserts that follow seed it.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[Table_AR_Am_Ayan_Sakhteman](" +
                                        "[Id] [bigint] NOT NULL," +
                                        "[CodeArzesh] [bigint] NOT NULL," +
                                        "[IdCom] [bigint] NOT NULL," +
                                        "[NoeSakhteman] [bigint] NULL," +
                                        "[Mablagh] [bigint] NULL," +
                                        "[Sharh] [nvarchar](200) NULL," +
                                         "CONSTRAINT [PK_Table_AR_Am_Ayan_Sakhteman] PRIMARY KEY CLUSTERED" +
                                        "(" +
                                        "[Id] ASC," +
                                        "[CodeArzesh] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]");


            // Seeds four CodeArzesh groups, 0 to 3, with IdCom equal to the group and NoeSakhteman
            // 1 to 4 within each group. Mablagh is 600000 for group 0, 500000 for 1, 250000 for 2
            // and 150000 for 3. The quoted values are converted implicitly to bigint by position.
            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '1' as Id, '0' as CodeArzesh,0 as IdCom , N'1' as NoeSakhteman, '600000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '2' as Id, '0' as CodeArzesh,0 as IdCom , N'2' as NoeSakhteman, '600000' as Mablagh, '' as Sharh  ");



            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '3' as Id, '0' as CodeArzesh,0 as IdCom, N'3' as NoeSakhteman, '600000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '4' as Id, '0' as CodeArzesh,0 as IdCom, N'4' as NoeSakhteman, '600000' as Mablagh, '' as Sharh  ");




            // Group 1 starts at Id 5. The code_dy column appended to this table at the end of the
            // method stays NULL for these seed rows.
            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '5' as Id, '1' as CodeArzesh,1 as IdCom, N'1' as NoeSakhteman, '500000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '6' as Id, '1' as CodeArzesh,1 as IdCom, N'2' as NoeSakhteman, '500000' as Mablagh, '' as Sharh  ");


            // '0500000' converts to the bigint 500000. The leading zero is dropped, so this row's
            // Mablagh equals that of the other three group-1 rows.
            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '7' as Id, '1' as CodeArzesh,1 as IdCom, N'3' as NoeSakhteman, '0500000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '8' as Id, '1' as CodeArzesh,1 as IdCom, N'4' as NoeSakhteman, '500000' as Mablagh, '' as Sharh  ");




            // Group 2, Ids 9 to 12, uses Mablagh 250000 for each NoeSakhteman.
            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '9' as Id, '2' as CodeArzesh,2 as IdCom, N'1' as NoeSakhteman, '250000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '10' as Id, '2' as CodeArzesh,2 as IdCom, N'2' as NoeSakhteman, '250000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '11' as Id, '2' as CodeArzesh,2 as IdCom, N'3' as NoeSakhteman, '250000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '12' as Id, '2' as CodeArzesh,2 as IdCom, N'4' as NoeSakhteman, '250000' as Mablagh, '' as Sharh  ");




            // Group 3, Ids 13 to 16, uses Mablagh 150000, the smallest of the four groups.
            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                              "  select   '13' as Id, '3' as CodeArzesh,3 as IdCom, N'1' as NoeSakhteman, '150000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '14' as Id, '3' as CodeArzesh,3 as IdCom, N'2' as NoeSakhteman, '150000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '15' as Id, '3' as CodeArzesh,3 as IdCom, N'3' as NoeSakhteman, '150000' as Mablagh, '' as Sharh  ");


            ClsFunction.FunQry(false, "  insert into  Table_AR_Am_Ayan_Sakhteman" +
                               "  select   '16' as Id, '3' as CodeArzesh,3 as IdCom, N'4' as NoeSakhteman, '150000' as Mablagh, '' as Sharh  ");





            // Redefines View_Khanevar_Zamin as an inner join matching Afrad.Id to Zamin.Name,
            // Afrad.CodeKhanevar to Zamin.LastName, and code_dy on both sides, so a land row
            // appears only when all three match a person row. Table_ER_Khanevar_Afrad.Id is
            // exposed twice, as IdFard and IdKh. The new Zamin columns ShPelak, Bakh, Gatae and
            // Hoze are included.
            ClsFunction.FunQry(false, " ALTER VIEW [dbo].[View_Khanevar_Zamin] AS " +
                                "SELECT        Table_ER_Zamin.Address, Table_ER_Khanevar_Afrad.CodeMelli, Table_ER_Zamin.Sanad, Table_ER_Zamin.Chah, Table_ER_Zamin.Karbari, Table_ER_Zamin.NoeZamin,  " +
                                " Table_ER_Zamin.Gharb, Table_ER_Zamin.Sharg, Table_ER_Zamin.Jonub, Table_ER_Zamin.Shomal, Table_ER_Khanevar_Afrad.CodeKhanevar, Table_ER_Khanevar_Afrad.Name,   " +
                                " Table_ER_Khanevar_Afrad.LastName, Table_ER_Zamin.code_dy, Table_ER_Zamin.Id, Table_ER_Khanevar_Afrad.Id AS IdFard, Table_ER_Khanevar_Afrad.Sarparast,   " +
                                " Table_ER_Zamin.Name AS NameTag, Table_ER_Zamin.LastName AS LastNameTag, Table_ER_Khanevar_Afrad.ShShenasname, Table_ER_Khanevar_Afrad.NamePedar,Table_ER_Zamin.ShPelak,Table_ER_Zamin.Bakh ," +
                                " Table_ER_Zamin.Gatae , Table_ER_Zamin.Hoze,Table_ER_Khanevar_Afrad.Id as IdKh " +
                                " FROM            Table_ER_Khanevar_Afrad INNER JOIN   Table_ER_Zamin ON Table_ER_Khanevar_Afrad.Id = Table_ER_Zamin.Name AND Table_ER_Khanevar_Afrad.CodeKhanevar = Table_ER_Zamin.LastName AND " +
                                " Table_ER_Khanevar_Afrad.code_dy = Table_ER_Zamin.code_dy ");




            // Table_ER_ZaribTadilSayer has the same seven columns and the same IdZ plus Id key as
            // Table_ER_Zarayeb. Its seed rows below are inserted positionally with seven values.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[Table_ER_ZaribTadilSayer](" +
                                       "[IdZ] [smallint] NOT NULL," +
                                       "[Id] [smallint] NOT NULL," +
                                       "[NoeGroh] [smallint] NULL," +
                                       "[Darsad] [decimal](18, 2) NULL," +
                                       "[DateAs] [nchar](10) NULL," +
                                       "[DateTa] [nchar](10) NULL," +
                                       "[Shath] [nvarchar](200) NULL," +
                                       "CONSTRAINT [PK_Table_ER_ZaribTadilSayer] PRIMARY KEY CLUSTERED" +
                                     "(" +
                                     "[IdZ] ASC," +
                                     "[Id] ASC" +
                                     ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                     ") ON [PRIMARY]");


            // Seeds Table_ER_ZarayebList with Ids 1 to 14, where Noe is always Id minus one. In
            // "Active='1'", T-SQL reads alias = expression, yielding a column named Active with
            // value '1'. Values still map to Id, Noe, Name, Sharh and Active by position. The N
            // prefix keeps the Persian names as Unicode.
            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '1' as Id, '0' as Noe, N'عوارض صدور مجوز حصار کشی و دیوار کشی برای املاک' as Name, '' as Sharh,Active='1'  ");

            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '2' as Id, '1' as Noe, N'عوارض صدرور پروانه' as Name, '' as Sharh ,Active='1' ");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '3' as Id, '2' as Noe, N'عوارض آتش نشانی' as Name, '' as Sharh ,Active='1' ");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '4' as Id, '3' as Noe, N'کارمزد پروانه المثنی' as Name, '' as Sharh ,Active='1' ");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '5' as Id, '4' as Noe, N'تغییر کاربری اراضی' as Name, '' as Sharh ,Active='1' ");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '6' as Id, '5' as Noe, N'مبالغ فعالیت و حرفه' as Name, '' as Sharh ,Active='1' ");

            // Id 7 and Id 8 follow the same five-value pattern. Only the leading space before
            // select differs, which does not affect parsing.
            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      " select   '7' as Id, '6' as Noe, N'ضریب تابلوهای تبلیغاتی' as Name, '' as Sharh  ,Active='1'");

            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                     " select   '8' as Id, '7' as Noe, N'کرایه ماشین آلات' as Name, '' as Sharh ,Active='1' ");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '9' as Id, '8' as Noe, N'جریمه تخلیه نخاله' as Name, '' as Sharh ,Active='1' ");

            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                     "  select   '10' as Id, '9' as Noe, N'قطع درختان' as Name, '' as Sharh  ,Active='1'");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      "  select   '11' as Id, '10' as Noe, N'تفکیک عرصه' as Name, '' as Sharh  ,Active='1'");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                    " select   '12' as Id, '11' as Noe, N'حفاری' as Name, '' as Sharh  ,Active='1'");


            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      " select   '13' as Id, '12' as Noe, N'عوارض فعالیت های فصلی و دائم' as Name, '' as Sharh ,Active='1' ");



            // Id 14 is the last row inserted for every code_dy. Ids 15 to 18 below are inserted
            // only when the prefix test passes.
            ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                      " select   '14' as Id, '13' as Noe, N'عوارض الحاق به محدوده روستا' as Name, '' as Sharh ,Active='1' ");







            // Compares the first two characters of ClsFunction.code_dy with "04". "041234" gives
            // "04" and adds Ids 15 to 18 (Noe 14 to 17); "051234" skips them. A code_dy shorter
            // than two characters makes Substring throw ArgumentOutOfRangeException, and a null
            // one throws NullReferenceException, leaving the method before Ebtal is added.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // Ids 15 and 16 carry Noe 14 and 15, continuing the Id-minus-one pattern of the
                // unconditional rows above.
                ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                          "  select   '15' as Id, '14' as Noe, N'عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی' as Name, '' as Sharh ,Active='1' ");


                ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                          "  select   '16' as Id, '15' as Noe, N'عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی' as Name, '' as Sharh  ,Active='1'");

                // Ids 17 and 18 carry Noe 16 and 17 and close the conditional set.
                ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                          "  select   '17' as Id, '16' as Noe, N'عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)' as Name, '' as Sharh ,Active='1' ");


                ClsFunction.FunQry(false, "  insert into  Table_ER_ZarayebList" +
                                          "  select   '18' as Id, '17' as Noe, N'عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )' as Name, '' as Sharh ,Active='1' ");



            }










            // Seeds Table_ER_Zarayeb under IdZ 1 with Ids 1 to 5, NoeGroh 0 to 4 and Darsad 400,
            // 500, 700, 800 and 950, all from DateAs '1400/01/01'. These rows show up in
            // Table_ER_ZarayebShow because IdZ 1 matches the list row with Id 1 seeded above. The
            // empty DateTa is stored as ten spaces in nchar(10).
            ClsFunction.FunQry(false, "  insert into  Table_ER_Zarayeb" +
                                      " select  '1' as  IdZ,'1' as  Id, '0' as  NoeGroh, '400' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

            ClsFunction.FunQry(false, "  insert into  Table_ER_Zarayeb" +
                                      " select  '1' as  IdZ,'2' as  Id, '1' as  NoeGroh, '500' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");
            ClsFunction.FunQry(false, "  insert into  Table_ER_Zarayeb" +
                                      " select  '1' as  IdZ,'3' as  Id, '2' as  NoeGroh, '700' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");
            ClsFunction.FunQry(false, "  insert into  Table_ER_Zarayeb" +
                                      " select  '1' as  IdZ,'4' as  Id, '3' as  NoeGroh, '800' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");
            ClsFunction.FunQry(false, "  insert into  Table_ER_Zarayeb" +
                                      " select  '1' as  IdZ,'5' as  Id, '4' as  NoeGroh, '950' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

             


            // Repeats the "04" prefix test on ClsFunction.code_dy, with the same exceptions for a
            // null or too-short value.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {


                // Seeds Table_ER_ZaribTadilSayer under IdZ 0 with Ids 1 to 5 and NoeGroh 0 to 4.
                // Darsad values are 0.7, 0.6, 0.3, 0.2 and 0.4; each fits decimal(18,2) exactly,
                // so 0.7 is stored as 0.70.
                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'1' as  Id, '0' as  NoeGroh, '0.7' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'2' as  Id, '1' as  NoeGroh, '0.6' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'3' as  Id, '2' as  NoeGroh, '0.3' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'4' as  Id, '3' as  NoeGroh, '0.2' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'5' as  Id, '4' as  NoeGroh, '0.4' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");


            }

            else
            { 
                // Branch for any other code_dy prefix. It writes five rows to
                // Table_ER_ZaribTadilSayer under IdZ 0 with Ids 1 to 5.
                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                         " select  '0' as  IdZ,'1' as  Id, '0' as  NoeGroh, '0.7' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'2' as  Id, '1' as  NoeGroh, '0.6' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'3' as  Id, '2' as  NoeGroh, '0.3' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'4' as  Id, '3' as  NoeGroh, '0.2' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");

                ClsFunction.FunQry(false, "  insert into  Table_ER_ZaribTadilSayer" +
                                          " select  '0' as  IdZ,'5' as  Id, '4' as  NoeGroh, '0.4' as  Darsad,'1400/01/01' as  DateAs,'' as  DateTa,'' as  Shath  ");
            }
             
            // Adds form Id 8 to Table_Avarez_FormName. The first Table_Avarez_AmelName row below
            // uses CodeForm '8', matching this Id.
            ClsFunction.FunQry(false, "  insert into  Table_Avarez_FormName" +
                                      " select '8' as Id,N'ضرائب عوارض' as  NameForm ");

            // Adds AmelName rows with Ids 1, 3, 4 and 5 for CodeForm 8, 3, 5 and 5. Their
            // ParameterName values are B, P, L and M, each written with a trailing space inside
            // the quotes.
            ClsFunction.FunQry(false, "  insert into  Table_Avarez_AmelName" +
                                     " select '1' as  Id,'8' as  CodeForm, N'ضرئب عوارض' as AmelName,'B ' as  ParameterName ");

            ClsFunction.FunQry(false, "  insert into  Table_Avarez_AmelName" +
                                     " select '3' as  Id,'3' as  CodeForm, N'ارزش معاملاتی عرصه' as AmelName,'P ' as  ParameterName ");

            ClsFunction.FunQry(false, "  insert into  Table_Avarez_AmelName" +
                                      " select '4' as  Id,'5' as  CodeForm, N'طول حصار' as AmelName,'L ' as  ParameterName ");

            ClsFunction.FunQry(false, "  insert into  Table_Avarez_AmelName" +
                                      " select '5' as  Id,'5' as  CodeForm, N'مساخت اعیانی شامل قسمت های اختصاصی و مشاعات' as AmelName,'M ' as  ParameterName ");


            // Table_AR_MohasebeFardi is keyed on code_dy plus Id. ToleHesar starts as numeric(6,0)
            // and is changed just below. ZaribAvarez and Shart_T are also ALTERed onto this table
            // elsewhere in the method, one before this point and one after.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[Table_AR_MohasebeFardi](" +
                                      "	[code_dy] [nvarchar](50) NOT NULL," +
                                      "	[Id] [numeric](18, 0) NOT NULL," +
                                      "	[CodeKhanevar] [int] NULL," +
                                      "	[IdShaksh] [int] NULL," +
                                      "	[NameShaksh] [nvarchar](200) NULL," +
                                      "	[Avarez] [smallint] NULL," +
                                      "	[Noe] [smallint] NULL," +
                                      "	[NoeSayer] [smallint] NULL," +
                                      "	[ToleHesar] [numeric](6, 0) NULL," +
                                      "	[DateAvarez] [nvarchar](10) NULL," +
                                      "	[Sharh] [nvarchar](200) NULL," +
                                      "	[Mab] [numeric](18, 0) NULL," +
                                      " CONSTRAINT [PK_Table_AR_MohasebeFardi] PRIMARY KEY CLUSTERED " +
                                      "(" +
                                      "	[code_dy] ASC," +
                                      "	[Id] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY]  ");


            // Moves ToleHesar from numeric(6,0) to decimal(6,2), which leaves four digits before
            // the point: 9999.99 fits, while a stored 12345 would overflow and SQL Server rejects
            // the ALTER. No NULL or NOT NULL is given, so nullability follows the session
            // null-default setting.
            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardi" +
                                   "  ALTER  COLUMN   ToleHesar  decimal(6,2)  ");


            // DarsadTakhpiph is decimal(6,2); Takhpiph, next, is numeric(25,0) whole numbers;
            // Dasti is bit. All three are NOT NULL DEFAULT(0), so existing rows start at 0.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                   "  ADD   DarsadTakhpiph    decimal(6,2)" +
                                   "  NOT NULL DEFAULT(0)    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                  "  ADD   Takhpiph   numeric(25, 0)" +
                                  "  NOT NULL DEFAULT(0)    ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                  "  ADD   Dasti   bit" +
                                  "  NOT NULL DEFAULT(0)    ");




            // Zavabet, NoePisamagi and ZavabetP are smallint NOT NULL DEFAULT(0), one statement
            // each, giving existing rows 0.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                  "  ADD   Zavabet   [smallint]" +
                                  "  NOT NULL DEFAULT(0)    ");




            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                  "  ADD   NoePisamagi   [smallint]" +
                                  "  NOT NULL DEFAULT(0)    ");



            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardi" +
                                    "  ADD   ZavabetP   [smallint]" +
                                    "  NOT NULL DEFAULT(0)    ");

            // ToleHesarP mirrors the new decimal(6,2) shape of ToleHesar. MabP is numeric(18,0).
            // MohatPay is nvarchar(10) with DEFAULT(''). All are NOT NULL, so existing rows get 0
            // or ''.
            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardi" +
                                       "  ADD      ToleHesarP  decimal(6,2) NOT NULL DEFAULT(0)  ");

            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardi" +
                                        "  ADD      MabP  [numeric](18, 0) NOT NULL DEFAULT(0)  ");

            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardi" +
                                      "  ADD      MohatPay  [nvarchar](10) NOT NULL DEFAULT('')  ");

            // Table_AR_MohasebeFardiParvane is keyed on code_dy plus Id. Its amounts are
            // numeric(18,0) whole numbers and its areas numeric(10,2). TDT2 starts as
            // numeric(2,2), which holds only values between -0.99 and 0.99; a later ALTER widens
            // it. The blank lines between string pieces do not matter, since the pieces are joined
            // with +.
            StrChekQ = " CREATE TABLE [dbo].[Table_AR_MohasebeFardiParvane](" +
                                         "	[code_dy] [nvarchar](50) NOT NULL," +
                                         "	[Id] [numeric](18, 0) NOT NULL," +
                                         "	[CodeKhanevar] [int] NULL," +
                                         "	[IdShaksh] [int] NULL," +
                                         "	[IdZamin] [int] NULL," +

                                         "	[TShSabti] [nvarchar](50) NULL," +
                                         "	[TNameShakhash2] [nvarchar](200) NULL," +

                                         "	[Co1_2] [smallint] NULL," +
                                         "	[TDate2] [nvarchar](10) NULL," +
                                         "	[MohatPay] [nvarchar](10) NULL," +

                                         "	[TMasahatK] [numeric](10, 2) NULL," +
                                         "	[TArzeMabar] [numeric](10, 2) NULL," +



                                         "	[CoZavabet] [smallint] NULL," +

                                         "	[ChSaken2] [bit] NULL," +
                                         "	[TMsahatHamkaf] [numeric](10, 2) NULL," +
                                         "	[TAvarezHamkaf] [numeric](18, 0) NULL," +

                                         "	[TMsahatAval] [numeric](10, 2) NULL," +
                                         "	[TAvarezAval] [numeric](18, 0) NULL," +
                                         "	[CoPishamadgiAval] [smallint] NULL," +
                                         "	[TMsahatPAval] [numeric](10, 2) NULL," +
                                         "	[TAvarezPAval] [numeric](18, 0) NULL," +

                                         "	[TMsahatDovom] [numeric](10, 2) NULL," +
                                         "	[TAvarezDovom] [numeric](18, 0) NULL," +
                                         "	[CoPishamadgiDovom] [smallint] NULL," +
                                         "	[TMsahatPDovom] [numeric](10, 2) NULL," +
                                         "	[TAvarezPDovom] [numeric](18, 0) NULL," +

                                         "	[TSumAvarez] [numeric](18, 0) NULL," +
                                         "	[TAvarezFazayeSabz] [numeric](18, 0) NULL," +
                                         "	[TAvarezAtash] [numeric](18, 0) NULL," +
                                         "	[TAvarezKarshenasi] [numeric](18, 0) NULL," +

                                         "	[TMabAvarez2] [numeric](18, 0) NULL," +
                                         "	[TDT2] [numeric](2, 2) NULL," +
                                         "	[TMT2] [numeric](18, 0) NULL," +

                                         "	[TMabkol2] [numeric](18, 0) NULL," +


                                         "	[TSharh2] [nvarchar](200) NULL," +
                                         "	[Avarez] [smallint] NULL," +
                                         " CONSTRAINT [PK_Table_AR_MohasebeFardiParvane] PRIMARY KEY CLUSTERED " +
                                         "(" +
                                         "	[code_dy] ASC," +
                                         "	[Id] ASC" +
                                         ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                         ") ON [PRIMARY] ";
            // Sends the CREATE for Table_AR_MohasebeFardiParvane. The columns ALTERed onto it
            // below are appended after Avarez, the last declared column.
            ClsFunction.FunQry(false, StrChekQ);



            // Table_AR_MohasebeFardiParvaneM is keyed on code_dy, Id and R, so one Id can own many
            // rows, one per R value. Percentages are decimal(18,2) and the matching M… amounts
            // numeric(18,0).
            ClsFunction.FunQry(false, "  CREATE TABLE [dbo].[Table_AR_MohasebeFardiParvaneM](" +
                                         "	[code_dy] [nvarchar](50) NOT NULL," +
                                         "	[Id] [numeric](18, 0) NOT NULL," +
                                         "	[R] [int] NOT NULL," +
                                         "	[Noe] [nvarchar](250) NULL," +
                                         "	[Masahat] [decimal](18, 2) NULL," +
                                         "	[PRBazSh] [decimal](18, 2) NULL," +
                                         "	[PRBsaSh] [decimal](18, 2) NULL," +
                                         "	[PRBazHa] [decimal](18, 2) NULL," +
                                         "	[PRBasHa] [decimal](18, 2) NULL," +
                                         "	[MabA] [numeric](18, 0) NULL," +
                                         "	[MPRBazSh] [numeric](18, 0) NULL," +
                                         "	[MPRBsaSh] [numeric](18, 0) NULL," +
                                         "	[MPRBazHa] [numeric](18, 0) NULL," +
                                         "	[MPRBasHa] [numeric](18, 0) NULL," +
                                         " CONSTRAINT [PK_Table_AR_MohasebeFardiParvaneM] PRIMARY KEY CLUSTERED " +
                                         "(" +
                                         "	[code_dy] ASC," +
                                         "	[Id] ASC," +
                                         "	[R] ASC" +
                                         ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                         ") ON [PRIMARY] ");


            // NoeA is added to Table_AR_MohasebeFardiParvaneM as int NOT NULL DEFAULT(0).
            ClsFunction.FunQry(false, "  ALTER TABLE  Table_AR_MohasebeFardiParvaneM" +
                                  "  ADD      NoeA  [int] NOT NULL DEFAULT(0)  ");


            // Table_AR_MohasebeFardiParvaneD uses the same code_dy, Id, R key. MabAvarez and
            // MabJarime are nchar(10), so any value stored there is text padded with spaces to ten
            // characters.
            StrChekQ = " CREATE TABLE [dbo].[Table_AR_MohasebeFardiParvaneD](" +
                                         "	[code_dy] [nvarchar](50) NOT NULL," +
                                         "	[Id] [numeric](18, 0) NOT NULL," +
                                         "	[R] [int] NOT NULL," +
                                         "	[Mohitbon] [int] NULL," +
                                         "	[Tedad] [int] NULL," +
                                         "	[BedoneMojavez] [bit] NULL," +
                                         "	[MabAvarez] [nchar](10) NULL," +
                                         "	[MabJarime] [nchar](10) NULL," +
                                         "CONSTRAINT [PK_Table_AR_MohasebeFardiParvaneD] PRIMARY KEY CLUSTERED " +
                                         "(" +
                                         "	[code_dy] ASC," +
                                         "	[Id] ASC,[R] ASC" +
                                         ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                         ") ON [PRIMARY]";
            ClsFunction.FunQry(false, StrChekQ);


            // Widens TDT2 from numeric(2,2) to numeric(18,2). A stored 0.25 stays 0.25, and values
            // above 0.99, such as 12.50, become storable. No nullability is stated, so the session
            // null default applies.
            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardiParvane" +
                                   "  ALTER  COLUMN   TDT2  [numeric](18, 2)  ");



            // IdAv is numeric(18,0) NOT NULL DEFAULT(0) on Table_AR_MohasebeFardiParvane, so
            // existing rows read 0.
            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardiParvane" +
                                   "  ADD      [IdAv]  [numeric](18, 0) NOT NULL DEFAULT(0)  ");


            // TDateTAs and TDateTTa are nvarchar(10) NOT NULL DEFAULT(''), enough for a
            // ten-character slash date, with '' in existing rows.
            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardiParvane" +
                                      "  ADD   TDateTAs   [nvarchar](10) NOT NULL DEFAULT('')   ");


            ClsFunction.FunQry(false, "  ALTER  TABLE  Table_AR_MohasebeFardiParvane" +
                                      "  ADD   TDateTTa   [nvarchar](10) NOT NULL DEFAULT('')    ");


            // TMahT (int) and Noe (smallint) are NOT NULL DEFAULT(0).
            ClsFunction.FunQry(false, "  ALTER TABLE  Table_AR_MohasebeFardiParvane" +
                                      "  ADD      TMahT  [int] NOT NULL DEFAULT(0)  ");

            ClsFunction.FunQry(false, "  ALTER TABLE  Table_AR_MohasebeFardiParvane" +
                                      "  ADD      Noe  [smallint] NOT NULL DEFAULT(0)  ");

            // TZaribGT is numeric(3,0), whole numbers up to 999. TMabGT, next, is numeric(18,0).
            // Both default to 0.
            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardiParvane" +
                                      "  ADD      [TZaribGT]  [numeric](3, 0) NOT NULL DEFAULT(0)  ");

            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardiParvane" +
                                      "  ADD      [TMabGT]  [numeric](18, 0) NOT NULL DEFAULT(0)  ");

            // MohatPay is added to Table_AR_MohasebeFardiParvane with the same nvarchar(10) NOT
            // NULL DEFAULT('') shape it has on Table_AR_MohasebeFardi.
            ClsFunction.FunQry(false, "  ALTER TABLE Table_AR_MohasebeFardiParvane" +
                                     "  ADD      MohatPay  [nvarchar](10) NOT NULL DEFAULT('')  ");

            // Widens TTTTTTT7 to nvarchar(500) without stating NULL or NOT NULL, so its
            // nullability after this statement follows the session null-default setting.
            ClsFunction.FunQry(false, "  ALTER TABLE H_Table_Parvane7" +
                               "  ALTER   COLUMN   TTTTTTT7  [nvarchar](500)  ");



            // H_Table_Proje is keyed on Id plus code_dy. MabB and MabH are numeric(18,0). modat is
            // int. DateS and DateP are nvarchar(10).
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[H_Table_Proje](" +
                                       "	[Id] [int] NOT NULL,	" +
                                       "	[code_dy] [nvarchar](50) NOT NULL," +
                                       "	[Name] [nvarchar](200) NULL," +
                                       "	[Mojri] [nvarchar](200) NULL," +
                                       "	[MabB] [numeric](18, 0) NULL," +
                                       "	[MabH] [numeric](18, 0) NULL," +
                                       "	[DateS] [nvarchar](10) NULL," +
                                       "	[DateP] [nvarchar](10) NULL," +
                                       "	[Sharh] [nvarchar](200) NULL," +
                                       "	[modat] [int] NULL," +
                                       "CONSTRAINT [PK_H_Table_Proje] PRIMARY KEY CLUSTERED " +
                                       "(" +
                                       "	[Id] ASC," +
                                       "	[code_dy] ASC" +
                                       ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                       ") ON [PRIMARY]");



            // H_Table_Proje_Afrad is keyed on IdP, Id and code_dy. No foreign key to H_Table_Proje
            // is declared, so the database does not check IdP against it.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[H_Table_Proje_Afrad](" +
                                         "	[IdP] [int] NOT NULL," +
                                         "	[Id] [int] NOT NULL," +
                                         "	[code_dy] [nvarchar](50) NOT NULL," +
                                         "	[Name] [nvarchar](200) NULL," +
                                         "	[NoeK] [nvarchar](200) NULL," +
                                         "	[Mab] [numeric](18, 0) NULL," +
                                         "[Sharh] [nvarchar](200) NULL," +
                                         "CONSTRAINT [PK_H_Table_Proje_Afrad] PRIMARY KEY CLUSTERED " +
                                         "(" +
                                         "	[IdP] ASC," +
                                         "	[Id] ASC," +
                                         "	[code_dy] ASC" +
                                         ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                         ") ON [PRIMARY] ");



            // H_Table_Proje_Bazdid uses the same IdP, Id, code_dy key. Its four Saat… columns are
            // nvarchar(10) text.
            ClsFunction.FunQry(false, " CREATE TABLE [dbo].[H_Table_Proje_Bazdid](" +
                                         "	[IdP] [int] NOT NULL," +
                                         "	[Id] [int] NOT NULL," +
                                         "	[code_dy] [nvarchar](50) NOT NULL," +
                                         "[DateB] [nvarchar](10) NULL," +
                                         "	[SaatS1] [nvarchar](10) NULL," +
                                         "[SaatS2] [nvarchar](10) NULL," +
                                          "	[SaatP1] [nvarchar](10) NULL," +
                                          "[SaatP2] [nvarchar](10) NULL," +
                                          "	[Mozo] [nvarchar](300) NULL," +
                                          "[Sharh] [nvarchar](300) NULL," +
                                         "CONSTRAINT [PK_H_Table_Proje_Bazdid] PRIMARY KEY CLUSTERED " +
                                         "(" +
                                         "	[IdP] ASC," +
                                         "	[Id] ASC," +
                                         "	[code_dy] ASC" +
                                         ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                         ") ON [PRIMARY]");




            
            // H_Table_Jalase is keyed on Id plus code_dy, under the constraint name
            // PK_H_Table_Jalase1. Its Saat… columns are smallint, unlike the text Saat… columns of
            // H_Table_Proje_Bazdid.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_Jalase](" +
                                        "	[Id] [int] NOT NULL," +
                                        "	[code_dy] [nvarchar](50) NOT NULL," +
                                        "	[TozihatM] [nvarchar](500) NULL," +
                                        "	[DateJs] [nvarchar](10) NULL," +
                                        "	[SaatS1] [smallint] NULL," +
                                        "[SaatS2] [smallint] NULL," +
                                        "	[SaatP1] [smallint] NULL," +
                                        "	[SaatP2] [smallint] NULL," +
                                        "	[OnvanJs] [nvarchar](200) NULL," +
                                        "	[Mahal] [nvarchar](200) NULL," +
                                        "	[Sharh] [nvarchar](200) NULL," +
                                        " CONSTRAINT [PK_H_Table_Jalase1] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "	[Id] ASC," +
                                        "[code_dy] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]");





            // H_Table_JalaseDastorKar, and the Madoein, MBahs, MMosavabe and Shekatkonandegan
            // tables after it, are keyed on IdJ, Id and code_dy. No foreign key to H_Table_Jalase
            // is declared.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_JalaseDastorKar](" +
                                        "	[IdJ] [int] NOT NULL," +
                                        "	[Id] [int] NOT NULL," +
                                        "	[code_dy] [nvarchar](50) NOT NULL," +
                                        "[DastorKar] [nvarchar](500) NULL," +

                                        "CONSTRAINT [PK_H_Table_JalaseDastorKar] PRIMARY KEY CLUSTERED " +
                                        "(" +
                                        "	[IdJ] ASC," +
                                        "	[Id] ASC," +
                                        "	[code_dy] ASC" +
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                        ") ON [PRIMARY]");





            // H_Table_JalaseMadoein stores CodeMeli as nvarchar(10), Telphon as nvarchar(15) and a
            // nullable bit ErsalDavatName for each row.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_JalaseMadoein](" +
                                      "	[IdJ] [int] NOT NULL," +
                                      "	[Id] [int] NOT NULL," +
                                      "[code_dy] [nvarchar](50) NOT NULL," +
                                      "[CodeMeli] [nvarchar](10) NULL," +
                                      "	[Name] [nvarchar](50) NULL," +
                                      "[Famili] [nvarchar](50) NULL," +
                                      "	[Telphon] [nvarchar](15) NULL," +
                                      "	[ErsalDavatName] [bit] NULL," +
                                      "	[DateErsal] [nvarchar](10) NULL," +
                                      "CONSTRAINT [PK_H_Table_JalaseMadoein] PRIMARY KEY CLUSTERED " +
                                      "(" +
                                      "[IdJ] ASC," +
                                      "	[Id] ASC," +
                                      "	[code_dy] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY]");




            // H_Table_JalaseMBahs stores MBahs as nvarchar(500) with two smallint counts, TedadMo
            // and TedadMa.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_JalaseMBahs](" +
                                      "	[IdJ] [int] NOT NULL," +
                                      "	[Id] [int] NOT NULL," +
                                      "	[code_dy] [nvarchar](50) NOT NULL," +
                                      "	[MBahs] [nvarchar](500) NULL," +
                                      "	[TedadMo] [smallint] NULL," +
                                      "	[TedadMa] [smallint] NULL," +
                                      "CONSTRAINT [PK_H_Table_JalaseMBahs] PRIMARY KEY CLUSTERED " +
                                      "(" +
                                      "	[IdJ] ASC," +
                                      "	[Id] ASC," +
                                      "	[code_dy] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY]");





            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_JalaseMMosavabe](" +
                                      "	[IdJ] [int] NOT NULL," +
                                      "	[Id] [int] NOT NULL," +
                                      "	[code_dy] [nvarchar](50) NOT NULL," +
                                      "[MMosavabe] [nvarchar](500) NULL," +

                                      "CONSTRAINT [PK_H_Table_JalaseMMosavabe] PRIMARY KEY CLUSTERED " +
                                      "(" +
                                      "	[IdJ] ASC," +
                                      "	[Id] ASC," +
                                      "	[code_dy] ASC" +
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                      ") ON [PRIMARY]");



            // H_Table_JalaseShekatkonandegan is written as one long literal. Vorod and Khoroj are
            // nchar(10), so they are space-padded. geybat and Movajah are nullable bits.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_JalaseShekatkonandegan](" +
                                      "	[IdJ] [int] NOT NULL," +
                                      "	[Id] [int] NOT NULL," +
                                      "	[code_dy] [nvarchar](50) NOT NULL," +
                                      "	[CodeMeli] [nvarchar](10) NULL," +
                                      "	[Name] [nvarchar](50) NULL," +
                                      "	[Famili] [nvarchar](50) NULL," +
                                      "	[DateDavat] [nvarchar](10) NULL," +
                                      "	[Semat] [nvarchar](50) NULL," +
                                      "	[Vorod] [nchar](10) NULL," +
                                      "	[Khoroj] [nchar](10) NULL,	[geybat] [bit] NULL,	[Movajah] [bit] NULL,	[Dalilegeybat] [nvarchar](50) NULL,CONSTRAINT [PK_H_Table_JalaseShekatkonandegan] PRIMARY KEY CLUSTERED (	[IdJ] ASC,	[Id] ASC,[code_dy] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]"); 


            // H_Table_JalaseAshkhas is keyed on Id alone and has no code_dy column, so one Id is
            // unique across every code_dy.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[H_Table_JalaseAshkhas](	[Id] [int] NOT NULL,	[Name] [nvarchar](50) NULL,[Famili] [nvarchar](50) NULL,[CodeMeli] [nvarchar](50) NULL,[Telphon] [nvarchar](50) NULL,[Address] [nvarchar](500) NULL, CONSTRAINT [PK_H_Table_JalaseAshkhas] PRIMARY KEY CLUSTERED ([Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]");

            // Gfaal is bit NOT NULL with the named default DF_H_Table_JalaseAshkhas = 0, so every
            // existing row reads 0.
            ClsFunction.FunQry(false, "alter TABLE [dbo].[H_Table_JalaseAshkhas]   ADD [Gfaal] [bit] NOT NULL CONSTRAINT [DF_H_Table_JalaseAshkhas] DEFAULT ((0))    "); 


            // Table_ER_ZarayebOr is keyed on Id plus NoeZarib without code_dy. DarsadZ is
            // nvarchar(10) text, not a number, and the Tarikh dates are space-padded nchar(10).
            StrChekQ = " CREATE TABLE [dbo].[Table_ER_ZarayebOr](" +
                                    "	[Id] [smallint] NOT NULL," +
                                    "	[NoeZarib] [smallint] NOT NULL," +
                                    "	[code_dy] [nvarchar](50) NOT NULL," +
                                    "	[DarsadZ] [nvarchar](10) NULL, " +
                                    "	[Tarikh_Az] [nchar](10) NULL," +
                                    "	[Tarikh_Ta] [nchar](10) NULL," +
                                    "	[SharhZA] [nvarchar](500) NULL," +
                                    "CONSTRAINT [PK_Table_ER_ZarayebOr] PRIMARY KEY CLUSTERED " +
                                    "(" +
                                    "	[Id] ASC," +
                                    "	[NoeZarib] ASC" +
                                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" +
                                    ") ON [PRIMARY] ";
            // Sends the Table_ER_ZarayebOr CREATE. If the table already exists, SQL Server rejects
            // it.
            ClsFunction.FunQry(false, StrChekQ);



            // TAvarez is appended to Table_Avarez_Daryaft as nullable nvarchar(50), after the
            // columns declared in its CREATE.
            StrChekQ = "ALTER TABLE [dbo].[Table_Avarez_Daryaft] ADD  [TAvarez] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            // Second and final redefinition of Table_ER_ZarayebShow, with the same join as before
            // plus Table_ER_Zarayeb.code_dy as the last output column. It relies on the code_dy
            // added to Table_ER_Zarayeb at the top of the method.
            StrChekQ = "    ALTER VIEW [dbo].[Table_ER_ZarayebShow]" +
                        " AS" +
                        " SELECT        dbo.Table_ER_Zarayeb.IdZ, dbo.Table_ER_Zarayeb.Id, dbo.Table_ER_ZarayebList.Noe, dbo.Table_ER_Zarayeb.NoeGroh, dbo.Table_ER_Zarayeb.Darsad, dbo.Table_ER_Zarayeb.DateAs, dbo.Table_ER_Zarayeb.DateTa, " +
                        "   dbo.Table_ER_Zarayeb.NoeAvarez, dbo.Table_ER_Zarayeb.code_dy" +
                        " FROM            dbo.Table_ER_ZarayebList INNER JOIN" +
                        "   dbo.Table_ER_Zarayeb ON dbo.Table_ER_ZarayebList.Id = dbo.Table_ER_Zarayeb.IdZ";





            ClsFunction.FunQry(false, StrChekQ);




            // code_dy is added as nullable nvarchar(50) to Table_ER_ZaribTadilSayer, and next to
            // Table_AR_Am_Ayan_Sakhteman. Both tables were seeded earlier in this run, so those
            // seed rows keep NULL here.
            StrChekQ = "ALTER TABLE [dbo].[Table_ER_ZaribTadilSayer] ADD  [code_dy] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            StrChekQ = "ALTER TABLE [dbo].[Table_AR_Am_Ayan_Sakhteman] ADD  [code_dy] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);



            // Shart_T is added as nullable nvarchar(50) to Table_AR_MohasebeFardiParvane here and
            // to Table_AR_MohasebeFardi in the next statement.
            StrChekQ = "ALTER TABLE [dbo].[Table_AR_MohasebeFardiParvane] ADD  [Shart_T] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);




            StrChekQ = "ALTER TABLE [dbo].[Table_AR_MohasebeFardi] ADD  [Shart_T] [nvarchar](50) NULL";

            ClsFunction.FunQry(false, StrChekQ);


            // Widens TDarsadTafkikarse from numeric(3,2) to numeric(5,2): the maximum goes from
            // 9.99 to 999.99, so a value like 12.50 becomes storable. NULL is stated explicitly.
            ClsFunction.FunQry(false, "ALTER TABLE [dbo].[Table_ER_ZarayebListTafkikarse]" +
                                        " ALTER column [TDarsadTafkikarse] [numeric](5,2) NULL");


            // chekP is added as bit NOT NULL DEFAULT(0) to H_Table_Parvane7, H_Table_Parvane and
            // H_Table_Parvane6 in turn, so each table's existing rows read 0.
            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane7" +
                                         "  ADD   chekP [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane" +
                                          "  ADD   chekP [bit] NOT NULL DEFAULT(0) ");

            ClsFunction.FunQry(false, " ALTER TABLE H_Table_Parvane6" +
                                         "  ADD   chekP [bit] NOT NULL DEFAULT(0) ");

            // Serial_Parvane is nvarchar(20) NOT NULL with an integer DEFAULT(1). SQL Server
            // stores it as the text '1' in every existing Table_Setting row.
            ClsFunction.FunQry(false, " ALTER TABLE Table_Setting" +
                                         "  ADD   Serial_Parvane [nvarchar](20)NOT NULL DEFAULT(1) ");
            // ZaribFlag is bit NULL DEFAULT(1) without WITH VALUES. Existing Table_Setting rows
            // therefore get NULL, and only later inserts that omit it get 1.
            ClsFunction.FunQry(false, " ALTER TABLE Table_Setting" +
                                         "  ADD   ZaribFlag [bit] NULL DEFAULT(1) ");  



            // Ebtal is the marker the check at the top looks for, and it must stay the last schema
            // step. If a new step were placed after it, a run that stopped between the two would
            // never repeat that step. NOT NULL DEFAULT(0) gives every existing H_Table_Parvane row
            // Ebtal = 0.
            StrChekQ = "ALTER TABLE [dbo].[H_Table_Parvane] ADD  [Ebtal] [bit] NOT NULL DEFAULT(0)";

            // Once this call completes, the INFORMATION_SCHEMA lookup at the start finds Ebtal, so
            // later calls stop after the two REPLACE updates.
            ClsFunction.FunQry(false, StrChekQ);

        }
    }
}
