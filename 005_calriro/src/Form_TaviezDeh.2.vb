' Copies every row whose code_dy is in the code_dy list from tables of the FENSAROAllBak database
' into same-named tables reached through ClsFunction.setcon(), then deletes most of those tables'
' rows from FENSAROAllBak. Each table follows one pattern: Conbak switches to FENSAROAllBak, a
' SqlDataAdapter fills a fresh DataTable, Conbak switches back to Fensaro.set_data.databaseName,
' and each row is inserted by its own parameterised SqlCommand. moror_dasta_chek is the exception:
' it is copied by one INSERT ... SELECT through objDbfunctions. After the copies, dehyari gets
' sabt 1 on the working side and 0 in FENSAROAllBak, and one batch of DELETE statements clears the
' copied tables in FENSAROAllBak, so the copies must run before that batch.
Option Compare Text
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System
Imports System.Data
Imports System.Math
Imports System.IO.File
Partial Public Class Form_TaviezDeh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads code_dy and the open connection Conbak, neither of which is declared in this method.
    ''' code_dy is pasted unquoted into every IN clause, so it must already be valid SQL list text.
    ''' For example, code_dy = "101,102" makes each query end in "where code_dy in ( 101,102)". An
    ''' empty code_dy produces "in ( )", which SQL Server rejects, so the first Fill throws out of
    ''' the method before any row is read. The method leaves Conbak pointed at FENSAROAllBak,
    ''' because the last ChangeDatabase call before the delete batch selects that database.
    ''' </summary>
    Public Sub ImportDataOlde()

        ' There is one adapter variable per source table, and each is used for exactly one SELECT.
        ' The numbers in the names do not follow the order in which tables are processed; for
        ' example, CmdCodeMaraz31 and CmdCodeMaraz32 run second and third, and CmdCodeMaraz1 runs
        ' fourth.
        Dim CmdCodeMaraz0 As SqlDataAdapter
        ' Comm is replaced with a new SqlCommand for each row of every row-by-row table except
        ' dehyari. SqlCom is used for the dehyari inserts and for the two dehyari UPDATE
        ' statements near the end.
        Dim Comm As SqlCommand
        Dim SqlCom As SqlCommand
        Dim CmdCodeMaraz1 As SqlDataAdapter
        Dim CmdCodeMaraz2 As SqlDataAdapter
        Dim CmdCodeMaraz3 As SqlDataAdapter
        Dim CmdCodeMaraz4 As SqlDataAdapter
        Dim CmdCodeMaraz5 As SqlDataAdapter
        Dim CmdCodeMaraz6 As SqlDataAdapter
        Dim CmdCodeMaraz7 As SqlDataAdapter
        Dim CmdCodeMaraz8 As SqlDataAdapter
        Dim CmdCodeMaraz9 As SqlDataAdapter
        Dim CmdCodeMaraz10 As SqlDataAdapter
        Dim CmdCodeMaraz11 As SqlDataAdapter
        Dim CmdCodeMaraz12 As SqlDataAdapter
        Dim CmdCodeMaraz13 As SqlDataAdapter
        Dim CmdCodeMaraz14 As SqlDataAdapter
        Dim CmdCodeMaraz15 As SqlDataAdapter
        Dim CmdCodeMaraz16 As SqlDataAdapter
        Dim CmdCodeMaraz17 As SqlDataAdapter
        Dim CmdCodeMaraz18 As SqlDataAdapter
        Dim CmdCodeMaraz19 As SqlDataAdapter
        Dim CmdCodeMaraz20 As SqlDataAdapter
        Dim CmdCodeMaraz21 As SqlDataAdapter
        Dim CmdCodeMaraz22 As SqlDataAdapter
        Dim CmdCodeMaraz26 As SqlDataAdapter
        Dim CmdCodeMaraz30 As SqlDataAdapter

        Dim CmdCodeMaraz31 As SqlDataAdapter
        Dim CmdCodeMaraz32 As SqlDataAdapter
        Dim CmdCodeMaraz33 As SqlDataAdapter
        Dim CmdCodeMaraz34 As SqlDataAdapter

        ' Most blocks share TblCode as their scratch table, and each block assigns it a new
        ' DataTable before filling. This matters because SqlDataAdapter.Fill adds rows, and any
        ' columns it lacks, to whatever the table already holds. Reusing the old table would
        ' re-insert the previous table's rows and mix two schemas. zamayem, samat and dehyari are
        ' filled into their own tables instead.
        Dim TblCode As New DataTable
        ' ExeCode runs the final DELETE batch, built up in str_sql, on Conbak after Conbak has
        ' been switched back to FENSAROAllBak.
        Dim ExeCode As SqlCommand
        Dim str_sql As String
        ' i is the row index shared by every loop. Each For statement resets it to 0, so no loop
        ' depends on the value left by the previous one.
        Dim i As Integer
        ' Only this first switch to FENSAROAllBak is guarded. If the database cannot be selected,
        ' the splash screen is closed and the exception rethrown before anything is read or
        ' written. The later ChangeDatabase calls and adapter fills are not wrapped, and their
        ' exceptions leave the method without closing SplashScreen1.
        Try
            Conbak.ChangeDatabase("FENSAROAllBak")
        Catch ex As Exception
            SplashScreen1.Close()
            ' Throw with no operand rethrows the same exception object with its original stack
            ' trace, so the caller sees the real ChangeDatabase failure.
            Throw
        End Try

        ' Reads the amzakonadegan rows for the selected code_dy values while Conbak is on
        ' FENSAROAllBak. The table name has no database prefix, so which database is read depends
        ' only on the preceding ChangeDatabase. The ORDER BY on the five code columns only fixes
        ' the order in which rows are later inserted.
        CmdCodeMaraz0 = New SqlDataAdapter("select * from amzakonadegan  " & _
                                           "" & _
                                           " where code_dy in ( " & code_dy & ")" & _
                                        " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        ' CommandTimeout is measured in seconds, so 10,000,000 is about 115 days and in practice
        ' means a slow read never times out. Every adapter and the closing UPDATE and DELETE
        ' commands use this value. The per-row insert commands keep the SqlCommand default of 30
        ' seconds.
        CmdCodeMaraz0.SelectCommand.CommandTimeout = 10000000
        ' Fill runs while Conbak is still on FENSAROAllBak. The switch back on the next step must
        ' come after it, because the adapter's SELECT resolves the table in whatever database
        ' Conbak currently points to.
        CmdCodeMaraz0.Fill(TblCode)

        ' Puts Conbak back on the working database as soon as the read is done. The per-row
        ' inserts do not use Conbak, but this keeps Conbak on the working database between blocks.
        ' Each block must switch it again before its own read.
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        ' With zero rows the For loop would already run no times (0 To -1), so this check only
        ' skips entering the loop. The same guard wraps every row-by-row block below.
        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                ' A new SqlCommand is created for each row because AddWithValue appends to the
                ' parameter collection. Reusing one command would bind @code a second time on the
                ' next row, and the server would reject the batch for declaring the same variable
                ' twice.
                Comm = New SqlCommand
                ' The insert runs on whatever connection ClsFunction.setcon() returns, not on
                ' Conbak. ExecuteNonQuery requires that connection to be open, and setcon is
                ' called again for every row of every table.
                Comm.Connection = ClsFunction.setcon()
                ' The eleven target columns are named explicitly, so the column order of the
                ' target table does not matter. Each @name in the values list needs a matching
                ' AddWithValue below; otherwise the server reports an undeclared variable and the
                ' row fails.
                Comm.CommandText = "insert into amzakonadegan " & _
                            "(code,amzakonade,semat,name,date_as,date_ta,code_a,code_sh,code_b,code_da,code_dy)" & _
                             "values(@code,@amzakonade,@semat,@name,@date_as,@date_ta,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                ' Each value goes through ToString and then Trim. A DBNull cell therefore becomes
                ' an empty string rather than NULL, and surrounding spaces are removed: "  12 " is
                ' sent as "12". AddWithValue types these string parameters as nvarchar, which
                ' leaves any conversion to the target column type to the server.
                Comm.Parameters.AddWithValue("@code", Trim(TblCode.Rows(i)("code").ToString))
                Comm.Parameters.AddWithValue("@amzakonade", Trim(TblCode.Rows(i)("amzakonade").ToString))
                Comm.Parameters.AddWithValue("@semat", Trim(TblCode.Rows(i)("semat").ToString))
                Comm.Parameters.AddWithValue("@name", Trim(TblCode.Rows(i)("name").ToString))
                Comm.Parameters.AddWithValue("@date_as", Trim(TblCode.Rows(i)("date_as").ToString))
                Comm.Parameters.AddWithValue("@date_ta", Trim(TblCode.Rows(i)("date_ta").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                ' amzakonadegan is the only table whose row inserts rethrow. One rejected row
                ' closes the splash screen and aborts the whole method. Rows inserted before it
                ' stay in the target, and nothing is deleted from FENSAROAllBak, so a rerun reads
                ' and inserts every amzakonadegan row again.
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                    SplashScreen1.Close()
                    Throw
                End Try
            Next
        End If


        TblCode = New DataTable
        ' Every block switches Conbak to FENSAROAllBak before creating its adapter, because each
        ' SELECT names its table without a database prefix.
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Budget_Omrani_Amaliat is read with the same code_dy filter and ordering. The table has a
        ' code_sha column as well as code_sh, and the two are copied as separate values.
        CmdCodeMaraz31 = New SqlDataAdapter("select * from Budget_Omrani_Amaliat " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz31.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz31.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Eight columns are copied. The table name runs straight into "(salmali" with no
                ' space, which SQL Server accepts because the parenthesis ends the identifier.
                Comm.CommandText = "insert into Budget_Omrani_Amaliat" & _
                            "(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)" & _
                             "values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sha", Trim(TblCode.Rows(i)("code_sha").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                ' Here and in every later row loop, the exception is caught and discarded. A row
                ' the server rejects, for instance one whose key already exists in the target, is
                ' skipped and the loop continues. The final delete batch removes rows from
                ' FENSAROAllBak whether or not their inserts succeeded.
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Budget_Omrani_Vahed has the same eight columns as Budget_Omrani_Amaliat and is read and
        ' filtered the same way.
        CmdCodeMaraz32 = New SqlDataAdapter("select * from Budget_Omrani_Vahed " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz32.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz32.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' The insert text differs from the previous block only in the table name. If
                ' either table gains a column, its column list, values list and AddWithValue calls
                ' must all be changed together.
                Comm.CommandText = "insert into Budget_Omrani_Vahed" & _
                            "(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)" & _
                             "values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sha", Trim(TblCode.Rows(i)("code_sha").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads budje_date for the selected code_dy values. It is one of the four tables whose
        ' copies mix trimmed text with raw cell objects.
        CmdCodeMaraz1 = New SqlDataAdapter("select * from budje_date " & _
          " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz1.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz1.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Thirty-four columns are copied. The first ten are bound as trimmed text; the
                ' remaining twenty-four, from sabt_daramad_pishnahadi onward, are bound as the raw
                ' objects taken from the DataTable.
                Comm.CommandText = "insert into budje_date (salmali, code_a, code_sh, code_b, code_da, code_dy, date_pishnahadi, date_mosavab, date_motamem, date_motamem_p, sabt_daramad_pishnahadi, sabt_hazinejari_pishnahadi, sabt_daramad_mosavab, sabt_hazinejari_mosavab, sabt_daramad_motamem, sabt_hazinejari_motamem, sabt_daramad_motamem_p, sabt_hazinejari_motamem_p, flag_daramad, flag_hazinejari,  sabt_pishnahadi, sabt_mosavab, sabt_motamem, sabt_motamem_p, flag_sabt, flag_daramad_mosavab, flag_hazinejari_mosavab, flag_sabt_mosavab, flag_daramad_p_motamem, flag_hazinejari_p_motamem,  flag_sabt_p_motamem, flag_daramad_motamem, flag_hazinejari_motamem, flag_sabt_motamem)" & _
                                "values(@salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy, @date_pishnahadi, @date_mosavab, @date_motamem, @date_motamem_p, @sabt_daramad_pishnahadi, @sabt_hazinejari_pishnahadi, @sabt_daramad_mosavab, @sabt_hazinejari_mosavab, @sabt_daramad_motamem, @sabt_hazinejari_motamem, @sabt_daramad_motamem_p, @sabt_hazinejari_motamem_p, @flag_daramad, @flag_hazinejari,  @sabt_pishnahadi, @sabt_mosavab, @sabt_motamem, @sabt_motamem_p, @flag_sabt, @flag_daramad_mosavab, @flag_hazinejari_mosavab, @flag_sabt_mosavab, @flag_daramad_p_motamem, @flag_hazinejari_p_motamem,  @flag_sabt_p_motamem, @flag_daramad_motamem, @flag_hazinejari_motamem, @flag_sabt_motamem)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@date_pishnahadi", Trim(TblCode.Rows(i)("date_pishnahadi").ToString))
                Comm.Parameters.AddWithValue("@date_mosavab", Trim(TblCode.Rows(i)("date_mosavab").ToString))
                Comm.Parameters.AddWithValue("@date_motamem", Trim(TblCode.Rows(i)("date_motamem").ToString))
                Comm.Parameters.AddWithValue("@date_motamem_p", Trim(TblCode.Rows(i)("date_motamem_p").ToString))
                ' Passing the cell object keeps its .NET type, so AddWithValue infers a matching
                ' SQL type, for example bit for a Boolean. A DBNull cell is sent as SQL NULL,
                ' which is unlike the trimmed columns above, where a null becomes an empty string.
                Comm.Parameters.AddWithValue("@sabt_daramad_pishnahadi", TblCode.Rows(i)("sabt_daramad_pishnahadi"))
                Comm.Parameters.AddWithValue("@sabt_hazinejari_pishnahadi", TblCode.Rows(i)("sabt_hazinejari_pishnahadi"))
                Comm.Parameters.AddWithValue("@sabt_daramad_mosavab", TblCode.Rows(i)("sabt_daramad_mosavab"))
                Comm.Parameters.AddWithValue("@sabt_hazinejari_mosavab", TblCode.Rows(i)("sabt_hazinejari_mosavab"))
                Comm.Parameters.AddWithValue("@sabt_daramad_motamem", TblCode.Rows(i)("sabt_daramad_motamem"))
                Comm.Parameters.AddWithValue("@sabt_hazinejari_motamem", TblCode.Rows(i)("sabt_hazinejari_motamem"))
                Comm.Parameters.AddWithValue("@sabt_daramad_motamem_p", TblCode.Rows(i)("sabt_daramad_motamem_p"))
                Comm.Parameters.AddWithValue("@sabt_hazinejari_motamem_p", TblCode.Rows(i)("sabt_hazinejari_motamem_p"))
                Comm.Parameters.AddWithValue("@flag_daramad", TblCode.Rows(i)("flag_daramad"))
                Comm.Parameters.AddWithValue("@flag_hazinejari", TblCode.Rows(i)("flag_hazinejari"))
                Comm.Parameters.AddWithValue("@sabt_pishnahadi", TblCode.Rows(i)("sabt_pishnahadi"))
                Comm.Parameters.AddWithValue("@sabt_mosavab", TblCode.Rows(i)("sabt_mosavab"))
                Comm.Parameters.AddWithValue("@sabt_motamem", TblCode.Rows(i)("sabt_motamem"))
                Comm.Parameters.AddWithValue("@sabt_motamem_p", TblCode.Rows(i)("sabt_motamem_p"))
                Comm.Parameters.AddWithValue("@flag_daramad_mosavab", TblCode.Rows(i)("flag_daramad_mosavab"))
                Comm.Parameters.AddWithValue("@flag_hazinejari_mosavab", TblCode.Rows(i)("flag_hazinejari_mosavab"))
                Comm.Parameters.AddWithValue("@flag_sabt_mosavab", TblCode.Rows(i)("flag_sabt_mosavab"))
                Comm.Parameters.AddWithValue("@flag_daramad_p_motamem", TblCode.Rows(i)("flag_daramad_p_motamem"))
                Comm.Parameters.AddWithValue("@flag_hazinejari_p_motamem", TblCode.Rows(i)("flag_hazinejari_p_motamem"))
                Comm.Parameters.AddWithValue("@flag_sabt_p_motamem", TblCode.Rows(i)("flag_sabt_p_motamem"))
                Comm.Parameters.AddWithValue("@flag_daramad_motamem", TblCode.Rows(i)("flag_daramad_motamem"))
                Comm.Parameters.AddWithValue("@flag_hazinejari_motamem", TblCode.Rows(i)("flag_hazinejari_motamem"))
                Comm.Parameters.AddWithValue("@flag_sabt_motamem", TblCode.Rows(i)("flag_sabt_motamem"))
                ' @flag_sabt is bound last even though its column sits in the middle of the list.
                ' SqlClient matches parameters by name, so the AddWithValue calls do not need to
                ' follow the column order.
                Comm.Parameters.AddWithValue("@flag_sabt", TblCode.Rows(i)("flag_sabt"))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads budje_pishnahadi_daramad for the selected code_dy values.
        CmdCodeMaraz2 = New SqlDataAdapter("select * from budje_pishnahadi_daramad " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz2.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz2.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twenty-three columns are copied, and every one is bound as trimmed text,
                ' whatever its type in the source table.
                Comm.CommandText = "insert into budje_pishnahadi_daramad ( salmali, code_g, code_k, code_m, code_t, code_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari, code_a, code_sh, code_b, code_da, code_dy, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p)" & _
                             "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @mab_p_v_g_dore_gabl, @mab_p_b_m_dore_gabl, @mab_p_v_g_sa_mabna_baravord, @mab_p_v_g_noh_mabna_baravord, @mab_boje_p, @sahm_jari, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mab_boje_m, @sahm_jari_m, @mab_boje_motamem, @sahm_jarie_motamem, @mab_boje_motamem_p, @sahm_jarie_motamem_p)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                ' A numeric cell in this block travels as text. For example, 1500.25 is sent as
                ' whatever ToString produces under the current culture, and the server converts
                ' that string back to the target column's type. A culture whose decimal separator
                ' is not a period therefore changes the text the server receives.
                Comm.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", Trim(TblCode.Rows(i)("mab_p_v_g_dore_gabl").ToString))
                Comm.Parameters.AddWithValue("@mab_p_b_m_dore_gabl", Trim(TblCode.Rows(i)("mab_p_b_m_dore_gabl").ToString))
                Comm.Parameters.AddWithValue("@mab_p_v_g_sa_mabna_baravord", Trim(TblCode.Rows(i)("mab_p_v_g_sa_mabna_baravord").ToString))
                Comm.Parameters.AddWithValue("@mab_p_v_g_noh_mabna_baravord", Trim(TblCode.Rows(i)("mab_p_v_g_noh_mabna_baravord").ToString))
                Comm.Parameters.AddWithValue("@mab_boje_p", Trim(TblCode.Rows(i)("mab_boje_p").ToString))
                Comm.Parameters.AddWithValue("@sahm_jari", Trim(TblCode.Rows(i)("sahm_jari").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@mab_boje_m", Trim(TblCode.Rows(i)("mab_boje_m").ToString))
                Comm.Parameters.AddWithValue("@sahm_jari_m", Trim(TblCode.Rows(i)("sahm_jari_m").ToString))
                Comm.Parameters.AddWithValue("@mab_boje_motamem", Trim(TblCode.Rows(i)("mab_boje_motamem").ToString))
                Comm.Parameters.AddWithValue("@sahm_jarie_motamem", Trim(TblCode.Rows(i)("sahm_jarie_motamem").ToString))
                Comm.Parameters.AddWithValue("@mab_boje_motamem_p", Trim(TblCode.Rows(i)("mab_boje_motamem_p").ToString))
                Comm.Parameters.AddWithValue("@sahm_jarie_motamem_p", Trim(TblCode.Rows(i)("sahm_jarie_motamem_p").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads budje_pishnahadi_hazinejari for the selected code_dy values.
        CmdCodeMaraz3 = New SqlDataAdapter("select * from budje_pishnahadi_hazinejari " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz3.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz3.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' The column list and values list are built from concatenated pieces. The extra
                ' spaces inside "(   " and "values( " do not affect parsing. Twenty-three columns
                ' are copied, all as trimmed text.
                Comm.CommandText = "insert into budje_pishnahadi_hazinejari " & _
                            "(   salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi, mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p)" & _
                             "values( " & _
                                                " @salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@tadad_g_salmagabl,@mab_g_salmagabl,@tadad_mosavab_salgab,@mab_mosavab_salgabl,@tadad_pishnadi,@mab_pishnadi,@tadad_mosavab,@mab_mosavab,@tadad_motamem,@mab_motamem,@tadad_motamem_p,@mab_motamem_p)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                ' The count and amount columns that follow are also bound as trimmed text, so a
                ' DBNull in any of them reaches the server as an empty string rather than NULL.
                Comm.Parameters.AddWithValue("@tadad_g_salmagabl", Trim(TblCode.Rows(i)("tadad_g_salmagabl").ToString))
                Comm.Parameters.AddWithValue("@mab_g_salmagabl", Trim(TblCode.Rows(i)("mab_g_salmagabl").ToString))
                Comm.Parameters.AddWithValue("@tadad_mosavab_salgab", Trim(TblCode.Rows(i)("tadad_mosavab_salgab").ToString))
                Comm.Parameters.AddWithValue("@mab_mosavab_salgabl", Trim(TblCode.Rows(i)("mab_mosavab_salgabl").ToString))
                Comm.Parameters.AddWithValue("@tadad_pishnadi", Trim(TblCode.Rows(i)("tadad_pishnadi").ToString))
                Comm.Parameters.AddWithValue("@mab_pishnadi", Trim(TblCode.Rows(i)("mab_pishnadi").ToString))
                Comm.Parameters.AddWithValue("@tadad_mosavab", Trim(TblCode.Rows(i)("tadad_mosavab").ToString))
                Comm.Parameters.AddWithValue("@mab_mosavab", Trim(TblCode.Rows(i)("mab_mosavab").ToString))
                Comm.Parameters.AddWithValue("@tadad_motamem", Trim(TblCode.Rows(i)("tadad_motamem").ToString))
                Comm.Parameters.AddWithValue("@mab_motamem", Trim(TblCode.Rows(i)("mab_motamem").ToString))
                Comm.Parameters.AddWithValue("@tadad_motamem_p", Trim(TblCode.Rows(i)("tadad_motamem_p").ToString))
                Comm.Parameters.AddWithValue("@mab_motamem_p", Trim(TblCode.Rows(i)("mab_motamem_p").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' budje_pishnahadi_hazinejariE is a separate table from budje_pishnahadi_hazinejari. The
        ' delete batch at the end has no statement for it, so its rows remain in FENSAROAllBak,
        ' and a rerun reads and inserts them again.
        CmdCodeMaraz33 = New SqlDataAdapter("select * from budje_pishnahadi_hazinejariE " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz33.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz33.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twenty-nine columns are copied: the twenty-three of budje_pishnahadi_hazinejari
                ' plus DateSabt, code_gv, code_zv, code_m1, code_m2 and code_m3.
                Comm.CommandText = "insert into budje_pishnahadi_hazinejariE " & _
                            "(  salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi, " & _
                                "      mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p, DateSabt, code_gv, code_zv, code_m1, code_m2, code_m3)" & _
                             "values(  @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @tadad_g_salmagabl, @mab_g_salmagabl, @tadad_mosavab_salgab, @mab_mosavab_salgabl, @tadad_pishnadi, @mab_pishnadi, @tadad_mosavab, @mab_mosavab, @tadad_motamem, @mab_motamem, @tadad_motamem_p, @mab_motamem_p, @DateSabt, @code_gv, @code_zv, @code_m1, @code_m2, @code_m3)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@tadad_g_salmagabl", Trim(TblCode.Rows(i)("tadad_g_salmagabl").ToString))
                Comm.Parameters.AddWithValue("@mab_g_salmagabl", Trim(TblCode.Rows(i)("mab_g_salmagabl").ToString))
                Comm.Parameters.AddWithValue("@tadad_mosavab_salgab", Trim(TblCode.Rows(i)("tadad_mosavab_salgab").ToString))
                Comm.Parameters.AddWithValue("@mab_mosavab_salgabl", Trim(TblCode.Rows(i)("mab_mosavab_salgabl").ToString))
                Comm.Parameters.AddWithValue("@tadad_pishnadi", Trim(TblCode.Rows(i)("tadad_pishnadi").ToString))
                Comm.Parameters.AddWithValue("@mab_pishnadi", Trim(TblCode.Rows(i)("mab_pishnadi").ToString))
                Comm.Parameters.AddWithValue("@tadad_mosavab", Trim(TblCode.Rows(i)("tadad_mosavab").ToString))
                Comm.Parameters.AddWithValue("@mab_mosavab", Trim(TblCode.Rows(i)("mab_mosavab").ToString))
                Comm.Parameters.AddWithValue("@tadad_motamem", Trim(TblCode.Rows(i)("tadad_motamem").ToString))
                Comm.Parameters.AddWithValue("@mab_motamem", Trim(TblCode.Rows(i)("mab_motamem").ToString))
                Comm.Parameters.AddWithValue("@tadad_motamem_p", Trim(TblCode.Rows(i)("tadad_motamem_p").ToString))
                Comm.Parameters.AddWithValue("@mab_motamem_p", Trim(TblCode.Rows(i)("mab_motamem_p").ToString))
                ' If DateSabt holds a DateTime, ToString formats it with the current culture's
                ' date and time pattern, and the server must parse that text back into the target
                ' column. A DBNull becomes an empty string.
                Comm.Parameters.AddWithValue("@DateSabt", Trim(TblCode.Rows(i)("DateSabt").ToString))
                Comm.Parameters.AddWithValue("@code_gv", Trim(TblCode.Rows(i)("code_gv").ToString))
                Comm.Parameters.AddWithValue("@code_zv", Trim(TblCode.Rows(i)("code_zv").ToString))
                Comm.Parameters.AddWithValue("@code_m1", Trim(TblCode.Rows(i)("code_m1").ToString))
                Comm.Parameters.AddWithValue("@code_m2", Trim(TblCode.Rows(i)("code_m2").ToString))
                Comm.Parameters.AddWithValue("@code_m3", Trim(TblCode.Rows(i)("code_m3").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")


        ' Reads budje_pishnahadi_hazineomrani for the selected code_dy values. It is the widest
        ' table copied in this method.
        CmdCodeMaraz34 = New SqlDataAdapter("select * from budje_pishnahadi_hazineomrani " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz34.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz34.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' The column list and the values list are each split across seven string pieces
                ' that must stay in step. Adding a column means editing the column list, the
                ' values list and the AddWithValue calls together.
                Comm.CommandText = "insert into budje_pishnahadi_hazineomrani " & _
                            "( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani, " & _
                                " pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, " & _
                                "  ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, " & _
                                "  mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, " & _
                                "  p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt, " & _
                                "  p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem)" & _
                             "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @pi_salshoro, @pi_salpayan, @pi_modateejra, @pi_olaviat, @pi_address, @pi_karfarma, @pi_paymani, @pi_amani, " & _
                                "  @pi_garardadi, @pi_sayer, @pi_moamalati, @pi_tamalok, @pi_ejrayi, @pi_jadid, @pi_nimasakhte, @pi_mostamer, @ms_salshoro, @ms_salpayan, @ms_modateejra, @ms_olaviat, @ms_address, @ms_karfarma, @ms_paymani, " & _
                                "  @ms_amani, @ms_garardadi, @ms_sayer, @ms_moamalati, @ms_tamalok, @ms_ejrayi, @ms_jadid, @ms_nimasakhte, @ms_mostamer, @mt_salshoro, @mt_salpayan, @mt_modateejra, @mt_olaviat, @mt_address, @mt_karfarma, " & _
                                "  @mt_paymani, @mt_amani, @mt_garardadi, @mt_sayer, @mt_moamalati, @mt_tamalok, @mt_ejrayi, @mt_jadid, @mt_nimasakhte, @mt_mostamer, @p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, " & _
                                "  @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi, @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer, @flag, @pi_sabt, @ms_sabt, @mt_sabt, " & _
                                "  @p_mt_sabt, @flag_mosavab, @flag_p_motamem, @flag_motamem)"
                ' Eighty-three parameters are bound for each row. The seventy-five from @salmali
                ' through @p_mt_mostamer are trimmed text, and the last eight are raw cell
                ' objects.
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@pi_salshoro", Trim(TblCode.Rows(i)("pi_salshoro").ToString))
                Comm.Parameters.AddWithValue("@pi_salpayan", Trim(TblCode.Rows(i)("pi_salpayan").ToString))
                Comm.Parameters.AddWithValue("@pi_modateejra", Trim(TblCode.Rows(i)("pi_modateejra").ToString))
                Comm.Parameters.AddWithValue("@pi_olaviat", Trim(TblCode.Rows(i)("pi_olaviat").ToString))
                Comm.Parameters.AddWithValue("@pi_address", Trim(TblCode.Rows(i)("pi_address").ToString))
                Comm.Parameters.AddWithValue("@pi_karfarma", Trim(TblCode.Rows(i)("pi_karfarma").ToString))
                Comm.Parameters.AddWithValue("@pi_paymani", Trim(TblCode.Rows(i)("pi_paymani").ToString))
                Comm.Parameters.AddWithValue("@pi_amani", Trim(TblCode.Rows(i)("pi_amani").ToString))
                Comm.Parameters.AddWithValue("@pi_garardadi", Trim(TblCode.Rows(i)("pi_garardadi").ToString))
                Comm.Parameters.AddWithValue("@pi_sayer", Trim(TblCode.Rows(i)("pi_sayer").ToString))
                Comm.Parameters.AddWithValue("@pi_moamalati", Trim(TblCode.Rows(i)("pi_moamalati").ToString))
                Comm.Parameters.AddWithValue("@pi_tamalok", Trim(TblCode.Rows(i)("pi_tamalok").ToString))
                Comm.Parameters.AddWithValue("@pi_ejrayi", Trim(TblCode.Rows(i)("pi_ejrayi").ToString))
                Comm.Parameters.AddWithValue("@pi_jadid", Trim(TblCode.Rows(i)("pi_jadid").ToString))
                Comm.Parameters.AddWithValue("@pi_nimasakhte", Trim(TblCode.Rows(i)("pi_nimasakhte").ToString))
                Comm.Parameters.AddWithValue("@pi_mostamer", Trim(TblCode.Rows(i)("pi_mostamer").ToString))
                Comm.Parameters.AddWithValue("@ms_salshoro", Trim(TblCode.Rows(i)("ms_salshoro").ToString))
                Comm.Parameters.AddWithValue("@ms_salpayan", Trim(TblCode.Rows(i)("ms_salpayan").ToString))
                Comm.Parameters.AddWithValue("@ms_modateejra", Trim(TblCode.Rows(i)("ms_modateejra").ToString))
                Comm.Parameters.AddWithValue("@ms_olaviat", Trim(TblCode.Rows(i)("ms_olaviat").ToString))
                Comm.Parameters.AddWithValue("@ms_address", Trim(TblCode.Rows(i)("ms_address").ToString))
                Comm.Parameters.AddWithValue("@ms_karfarma", Trim(TblCode.Rows(i)("ms_karfarma").ToString))
                Comm.Parameters.AddWithValue("@ms_paymani", Trim(TblCode.Rows(i)("ms_paymani").ToString))
                Comm.Parameters.AddWithValue("@ms_amani", Trim(TblCode.Rows(i)("ms_amani").ToString))
                Comm.Parameters.AddWithValue("@ms_garardadi", Trim(TblCode.Rows(i)("ms_garardadi").ToString))
                Comm.Parameters.AddWithValue("@ms_sayer", Trim(TblCode.Rows(i)("ms_sayer").ToString))
                Comm.Parameters.AddWithValue("@ms_moamalati", Trim(TblCode.Rows(i)("ms_moamalati").ToString))
                Comm.Parameters.AddWithValue("@ms_tamalok", Trim(TblCode.Rows(i)("ms_tamalok").ToString))
                Comm.Parameters.AddWithValue("@ms_ejrayi", Trim(TblCode.Rows(i)("ms_ejrayi").ToString))
                Comm.Parameters.AddWithValue("@ms_jadid", Trim(TblCode.Rows(i)("ms_jadid").ToString))
                Comm.Parameters.AddWithValue("@ms_nimasakhte", Trim(TblCode.Rows(i)("ms_nimasakhte").ToString))
                Comm.Parameters.AddWithValue("@ms_mostamer", Trim(TblCode.Rows(i)("ms_mostamer").ToString))
                Comm.Parameters.AddWithValue("@mt_salshoro", Trim(TblCode.Rows(i)("mt_salshoro").ToString))
                Comm.Parameters.AddWithValue("@mt_salpayan", Trim(TblCode.Rows(i)("mt_salpayan").ToString))
                Comm.Parameters.AddWithValue("@mt_modateejra", Trim(TblCode.Rows(i)("mt_modateejra").ToString))
                Comm.Parameters.AddWithValue("@mt_olaviat", Trim(TblCode.Rows(i)("mt_olaviat").ToString))
                Comm.Parameters.AddWithValue("@mt_address", Trim(TblCode.Rows(i)("mt_address").ToString))
                Comm.Parameters.AddWithValue("@mt_karfarma", Trim(TblCode.Rows(i)("mt_karfarma").ToString))
                Comm.Parameters.AddWithValue("@mt_paymani", Trim(TblCode.Rows(i)("mt_paymani").ToString))
                Comm.Parameters.AddWithValue("@mt_amani", Trim(TblCode.Rows(i)("mt_amani").ToString))
                Comm.Parameters.AddWithValue("@mt_garardadi", Trim(TblCode.Rows(i)("mt_garardadi").ToString))
                Comm.Parameters.AddWithValue("@mt_sayer", Trim(TblCode.Rows(i)("mt_sayer").ToString))
                Comm.Parameters.AddWithValue("@mt_moamalati", Trim(TblCode.Rows(i)("mt_moamalati").ToString))
                Comm.Parameters.AddWithValue("@mt_tamalok", Trim(TblCode.Rows(i)("mt_tamalok").ToString))
                Comm.Parameters.AddWithValue("@mt_ejrayi", Trim(TblCode.Rows(i)("mt_ejrayi").ToString))
                Comm.Parameters.AddWithValue("@mt_jadid", Trim(TblCode.Rows(i)("mt_jadid").ToString))
                Comm.Parameters.AddWithValue("@mt_nimasakhte", Trim(TblCode.Rows(i)("mt_nimasakhte").ToString))
                Comm.Parameters.AddWithValue("@mt_mostamer", Trim(TblCode.Rows(i)("mt_mostamer").ToString))
                Comm.Parameters.AddWithValue("@p_mt_salshoro", Trim(TblCode.Rows(i)("p_mt_salshoro").ToString))
                Comm.Parameters.AddWithValue("@p_mt_salpayan", Trim(TblCode.Rows(i)("p_mt_salpayan").ToString))
                Comm.Parameters.AddWithValue("@p_mt_modateejra", Trim(TblCode.Rows(i)("p_mt_modateejra").ToString))
                Comm.Parameters.AddWithValue("@p_mt_olaviat", Trim(TblCode.Rows(i)("p_mt_olaviat").ToString))
                Comm.Parameters.AddWithValue("@p_mt_address", Trim(TblCode.Rows(i)("p_mt_address").ToString))
                Comm.Parameters.AddWithValue("@p_mt_karfarma", Trim(TblCode.Rows(i)("p_mt_karfarma").ToString))
                Comm.Parameters.AddWithValue("@p_mt_paymani", Trim(TblCode.Rows(i)("p_mt_paymani").ToString))
                Comm.Parameters.AddWithValue("@p_mt_amani", Trim(TblCode.Rows(i)("p_mt_amani").ToString))
                Comm.Parameters.AddWithValue("@p_mt_garardadi", Trim(TblCode.Rows(i)("p_mt_garardadi").ToString))
                Comm.Parameters.AddWithValue("@p_mt_sayer", Trim(TblCode.Rows(i)("p_mt_sayer").ToString))
                Comm.Parameters.AddWithValue("@p_mt_moamalati", Trim(TblCode.Rows(i)("p_mt_moamalati").ToString))
                Comm.Parameters.AddWithValue("@p_mt_tamalok", Trim(TblCode.Rows(i)("p_mt_tamalok").ToString))
                Comm.Parameters.AddWithValue("@p_mt_ejrayi", Trim(TblCode.Rows(i)("p_mt_ejrayi").ToString))
                Comm.Parameters.AddWithValue("@p_mt_jadid", Trim(TblCode.Rows(i)("p_mt_jadid").ToString))
                Comm.Parameters.AddWithValue("@p_mt_nimasakhte", Trim(TblCode.Rows(i)("p_mt_nimasakhte").ToString))
                Comm.Parameters.AddWithValue("@p_mt_mostamer", Trim(TblCode.Rows(i)("p_mt_mostamer").ToString))
                ' The eight trailing columns, from flag to flag_motamem, keep their source type
                ' and their NULLs. If they were routed through ToString and Trim like the columns
                ' above, a NULL would become an empty string instead.
                Comm.Parameters.AddWithValue("@flag", TblCode.Rows(i)("flag"))
                Comm.Parameters.AddWithValue("@pi_sabt", TblCode.Rows(i)("pi_sabt"))
                Comm.Parameters.AddWithValue("@ms_sabt", TblCode.Rows(i)("ms_sabt"))
                Comm.Parameters.AddWithValue("@mt_sabt", TblCode.Rows(i)("mt_sabt"))
                Comm.Parameters.AddWithValue("@p_mt_sabt", TblCode.Rows(i)("p_mt_sabt"))
                Comm.Parameters.AddWithValue("@flag_mosavab", TblCode.Rows(i)("flag_mosavab"))
                Comm.Parameters.AddWithValue("@flag_p_motamem", TblCode.Rows(i)("flag_p_motamem"))
                Comm.Parameters.AddWithValue("@flag_motamem", TblCode.Rows(i)("flag_motamem"))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads budje_pishnahadi_hazineomrani_amaliatproge for the selected code_dy values.
        CmdCodeMaraz4 = New SqlDataAdapter("select * from budje_pishnahadi_hazineomrani_amaliatproge " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz4.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz4.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Thirty-one columns are copied, all as trimmed text. They are the five code
                ' levels and code_t2, the five location codes, and four groups of five columns
                ' with the prefixes pi_, ms_, mt_ and p_mt_.
                Comm.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge " & _
                            "(   salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)" & _
                             "values( @salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@pi_amaliat,@pi_vahed,@pi_magdar,@pi_hazinevahed,@pi_dalayel,@ms_amaliat,@ms_vahed,@ms_magdar,@ms_hazinevahed,@ms_dalayel,@mt_amaliat,@mt_vahed,@mt_magdar,@mt_hazinevahed,@mt_dalayel,@p_mt_amaliat,@p_mt_vahed,@p_mt_magdar,@p_mt_hazinevahed,@p_mt_dalayel)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))

                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@pi_amaliat", Trim(TblCode.Rows(i)("pi_amaliat").ToString))
                Comm.Parameters.AddWithValue("@pi_vahed", Trim(TblCode.Rows(i)("pi_vahed").ToString))
                Comm.Parameters.AddWithValue("@pi_magdar", Trim(TblCode.Rows(i)("pi_magdar").ToString))
                Comm.Parameters.AddWithValue("@pi_hazinevahed", Trim(TblCode.Rows(i)("pi_hazinevahed").ToString))
                Comm.Parameters.AddWithValue("@pi_dalayel", Trim(TblCode.Rows(i)("pi_dalayel").ToString))
                Comm.Parameters.AddWithValue("@ms_amaliat", Trim(TblCode.Rows(i)("ms_amaliat").ToString))
                Comm.Parameters.AddWithValue("@ms_vahed", Trim(TblCode.Rows(i)("ms_vahed").ToString))
                Comm.Parameters.AddWithValue("@ms_magdar", Trim(TblCode.Rows(i)("ms_magdar").ToString))
                Comm.Parameters.AddWithValue("@ms_hazinevahed", Trim(TblCode.Rows(i)("ms_hazinevahed").ToString))
                Comm.Parameters.AddWithValue("@ms_dalayel", Trim(TblCode.Rows(i)("ms_dalayel").ToString))
                Comm.Parameters.AddWithValue("@mt_amaliat", Trim(TblCode.Rows(i)("mt_amaliat").ToString))
                Comm.Parameters.AddWithValue("@mt_vahed", Trim(TblCode.Rows(i)("mt_vahed").ToString))
                Comm.Parameters.AddWithValue("@mt_magdar", Trim(TblCode.Rows(i)("mt_magdar").ToString))
                Comm.Parameters.AddWithValue("@mt_hazinevahed", Trim(TblCode.Rows(i)("mt_hazinevahed").ToString))
                Comm.Parameters.AddWithValue("@mt_dalayel", Trim(TblCode.Rows(i)("mt_dalayel").ToString))
                Comm.Parameters.AddWithValue("@p_mt_amaliat", Trim(TblCode.Rows(i)("p_mt_amaliat").ToString))
                Comm.Parameters.AddWithValue("@p_mt_vahed", Trim(TblCode.Rows(i)("p_mt_vahed").ToString))
                Comm.Parameters.AddWithValue("@p_mt_magdar", Trim(TblCode.Rows(i)("p_mt_magdar").ToString))
                Comm.Parameters.AddWithValue("@p_mt_hazinevahed", Trim(TblCode.Rows(i)("p_mt_hazinevahed").ToString))
                Comm.Parameters.AddWithValue("@p_mt_dalayel", Trim(TblCode.Rows(i)("p_mt_dalayel").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads budje_pishnahadi_hazineomrani_manabetamin for the selected code_dy values.
        CmdCodeMaraz5 = New SqlDataAdapter("select * from budje_pishnahadi_hazineomrani_manabetamin " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz5.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz5.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Nineteen columns are copied, all as trimmed text. They are the eleven code
                ' columns plus two columns in each of the pi_, ms_, mt_ and p_mt_ groups.
                Comm.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin " & _
                            "(   salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)" & _
                             "values( @salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@pi_manbae_tamin,@pi_etabar_pishnahadi,@ms_manbae_tamin,@ms_etabar_pishnahadi,@mt_manbae_tamin,@mt_etabar_pishnahadi,@p_mt_manbae_tamin,@p_mt_etabar_pishnahadi)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@pi_manbae_tamin", Trim(TblCode.Rows(i)("pi_manbae_tamin").ToString))
                Comm.Parameters.AddWithValue("@pi_etabar_pishnahadi", Trim(TblCode.Rows(i)("pi_etabar_pishnahadi").ToString))
                Comm.Parameters.AddWithValue("@ms_manbae_tamin", Trim(TblCode.Rows(i)("ms_manbae_tamin").ToString))
                Comm.Parameters.AddWithValue("@ms_etabar_pishnahadi", Trim(TblCode.Rows(i)("ms_etabar_pishnahadi").ToString))
                Comm.Parameters.AddWithValue("@mt_manbae_tamin", Trim(TblCode.Rows(i)("mt_manbae_tamin").ToString))
                Comm.Parameters.AddWithValue("@mt_etabar_pishnahadi", Trim(TblCode.Rows(i)("mt_etabar_pishnahadi").ToString))
                Comm.Parameters.AddWithValue("@p_mt_manbae_tamin", Trim(TblCode.Rows(i)("p_mt_manbae_tamin").ToString))
                Comm.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Trim(TblCode.Rows(i)("p_mt_etabar_pishnahadi").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads dasta_chek for the selected code_dy values.
        CmdCodeMaraz6 = New SqlDataAdapter("select * from dasta_chek " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz6.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz6.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' The values list is joined from three pieces, and each piece ends at a comma or
                ' the closing parenthesis, so the joined text stays valid. Eighteen columns are
                ' copied.
                Comm.CommandText = "insert into dasta_chek " & _
                            "(salmali, code_g, code_k, code_m, code_t, code_h, name_h, code_dasta, name_dasta, sh_sh, sh_pa, tadad, code_a, code_sh, code_b, code_da, code_dy, code_t2)" & _
                             "values( @salmali," & _
                                         "@code_g," & _
                              "@code_k,@code_m,@code_t,@code_h,@name_h,@code_dasta,@name_dasta,@sh_sh,@sh_pa,@tadad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                ' code_h, name_h, code_dasta and name_dasta are bound as trimmed text like the
                ' rest of this block; no value in dasta_chek is passed as a raw object.
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@name_h", Trim(TblCode.Rows(i)("name_h").ToString))
                Comm.Parameters.AddWithValue("@code_dasta", Trim(TblCode.Rows(i)("code_dasta").ToString))
                Comm.Parameters.AddWithValue("@name_dasta", Trim(TblCode.Rows(i)("name_dasta").ToString))
                Comm.Parameters.AddWithValue("@sh_sh", Trim(TblCode.Rows(i)("sh_sh").ToString))
                Comm.Parameters.AddWithValue("@sh_pa", Trim(TblCode.Rows(i)("sh_pa").ToString))
                Comm.Parameters.AddWithValue("@tadad", Trim(TblCode.Rows(i)("tadad").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads ertabat_groh_vabaste for the selected code_dy values.
        CmdCodeMaraz7 = New SqlDataAdapter("select * from ertabat_groh_vabaste " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz7.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz7.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Fourteen columns are copied. The values list is assembled from five pieces, and
                ' each piece's placeholders must keep matching the column list above.
                Comm.CommandText = "insert into ertabat_groh_vabaste " & _
                            "(salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)" & _
                             "values( " & _
                              " @salmali," & _
                             "@code_groh," & _
                              "@code_g," & _
                              "@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_groh", Trim(TblCode.Rows(i)("code_groh").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                ' ertabat is the only raw cell object in this block, so its type and any NULL are
                ' preserved. The other thirteen values are trimmed text.
                Comm.Parameters.AddWithValue("@ertabat", TblCode.Rows(i)("ertabat"))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        'ertabat_zirgroh_vabaste

        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads ertabat_zirgroh_vabaste for the selected code_dy values.
        CmdCodeMaraz8 = New SqlDataAdapter("select * from ertabat_zirgroh_vabaste " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz8.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz8.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Nineteen columns are copied. These are the ertabat_groh_vabaste columns plus
                ' code_zirgoroh, code_v and code_m1 through code_m3.
                Comm.CommandText = "insert into ertabat_zirgroh_vabaste " & _
                             "(salmali, code_groh, code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy, code_v, " & _
                                " code_m1,code_m2,code_m3)" & _
                             "values( " & _
                              " @salmali, @code_groh, @code_zirgroh, @code_g, @code_k, @code_m, @code_t, @code_t2, @ertabat, @code_h, @code_a, @code_sh, @code_b, @code_da, @code_dy, @code_v, " & _
                                " @code_m1,@code_m2,@code_m3)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_groh", Trim(TblCode.Rows(i)("code_groh").ToString))
                Comm.Parameters.AddWithValue("@code_zirgroh", Trim(TblCode.Rows(i)("code_zirgroh").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                ' As in the previous block, ertabat is passed as the raw cell object, and all
                ' other values are trimmed text.
                Comm.Parameters.AddWithValue("@ertabat", TblCode.Rows(i)("ertabat"))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@code_v", Trim(TblCode.Rows(i)("code_v").ToString))

                Comm.Parameters.AddWithValue("@code_m1", Trim(TblCode.Rows(i)("code_m1").ToString))
                Comm.Parameters.AddWithValue("@code_m2", Trim(TblCode.Rows(i)("code_m2").ToString))
                Comm.Parameters.AddWithValue("@code_m3", Trim(TblCode.Rows(i)("code_m3").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        'goroh_hasab
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads goroh_hasab for the selected code_dy values.
        CmdCodeMaraz9 = New SqlDataAdapter("select * from goroh_hasab " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz9.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz9.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Eleven columns are copied, all as trimmed text.
                Comm.CommandText = "insert into goroh_hasab " & _
                            "( salmali, code_g, name_g, sharh, noe_h, code_h, code_a, code_sh, code_b, code_da, code_dy)" & _
                             "values( " & _
                              " @salmali,@code_g,@name_g,@sharh,@noe_h,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@name_g", Trim(TblCode.Rows(i)("name_g").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                Comm.Parameters.AddWithValue("@noe_h", Trim(TblCode.Rows(i)("noe_h").ToString))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'kol_hasab
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads kol_hasab for the selected code_dy values.
        CmdCodeMaraz10 = New SqlDataAdapter("select * from kol_hasab " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz10.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz10.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twelve columns are copied, all as trimmed text.
                Comm.CommandText = "insert into kol_hasab " & _
                            "(  salmali, code_g, code_k, name_k, mahiat_h, code_h, sharh, code_a, code_sh, code_b, code_da, code_dy)" & _
                             "values(   @salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@name_k", Trim(TblCode.Rows(i)("name_k").ToString))
                Comm.Parameters.AddWithValue("@mahiat_h", Trim(TblCode.Rows(i)("mahiat_h").ToString))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'moein_hasab
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads moein_hasab for the selected code_dy values.
        CmdCodeMaraz11 = New SqlDataAdapter("select * from moein_hasab " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz11.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz11.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Sixteen columns are copied. The column here is spelled maheat_h, while kol_hasab
                ' uses mahiat_h, and each insert must use its own table's spelling.
                Comm.CommandText = "insert into moein_hasab " & _
                                 "(   salmali, code_g, code_k, code_m, name_m, maheat_h, g_fahal, code_h, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_vabaste, code_boje)" & _
                             "values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@name_m", Trim(TblCode.Rows(i)("name_m").ToString))
                Comm.Parameters.AddWithValue("@maheat_h", Trim(TblCode.Rows(i)("maheat_h").ToString))
                ' g_fahal is passed as the raw cell object, so its type and NULLs carry over. The
                ' other fifteen values are trimmed text.
                Comm.Parameters.AddWithValue("@g_fahal", TblCode.Rows(i)("g_fahal"))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@noe_vabaste", Trim(TblCode.Rows(i)("noe_vabaste").ToString))
                Comm.Parameters.AddWithValue("@code_boje", Trim(TblCode.Rows(i)("code_boje").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'moror_dasta_chek
        TblCode = New DataTable
        ' moror_dasta_chek is copied in one INSERT ... SELECT statement through objDbfunctions
        ' rather than row by row. The source is named with the three-part name FENSAROAllBak.dbo,
        ' so Conbak's current database does not matter here. Because the INSERT has no column
        ' list, the SELECT list must match the target table's column order and count exactly. This
        ' statement is not wrapped in Try, so a failure leaves the method without closing the
        ' splash screen.
        objDbfunctions.FunQry(" insert into   moror_dasta_chek " & _
                                         " select salmali, code_hb, name_hb, code_gb, code_kb, code_mb, code_tb, code_d, name_d, mablag, date_ch, vazeat, code_dar, name_dar, code_g_dar, code_k_dar, code_m_dar, code_t_dar, sh_chek, r, code_a, code_sh, code_b, code_da, code_dy, code_t2b, code_t2_dar, code_goroh_d, code_zirgoroh_d from FENSAROAllBak.dbo.moror_dasta_chek    where code_dy in ( " & code_dy & ") ", ClsFunction.DataType.DataTable)

        'moshakhasat_chek
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads moshakhasat_chek for the selected code_dy values.
        CmdCodeMaraz12 = New SqlDataAdapter("select * from moshakhasat_chek " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz12.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz12.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twenty-seven columns are copied. The v_ and h_ columns come in pairs and are all
                ' bound as trimmed text.
                Comm.CommandText = "insert into moshakhasat_chek " & _
                            "( salmali, code_1, code_2, nomode, v_ch, h_ch, v_mab_a, h_mab_a, v_mab_h, h_mab_h, v_date_a, h_date_a, v_date_h, h_date_h, v_vagh, h_vagh, code_g, code_k, code_m, code_t, code_a, code_sh, code_b, code_da, code_dy, chek, code_t2)" & _
                             "values( @salmali, @code_1, @code_2, @nomode, @v_ch, @h_ch, @v_mab_a, @h_mab_a, @v_mab_h, @h_mab_h, @v_date_a, @h_date_a, @v_date_h, @h_date_h, @v_vagh, @h_vagh, @code_g, @code_k, @code_m, @code_t, @code_a, @code_sh, @code_b, @code_da, @code_dy, @chek, @code_t2)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_1", Trim(TblCode.Rows(i)("code_1").ToString))
                Comm.Parameters.AddWithValue("@code_2", Trim(TblCode.Rows(i)("code_2").ToString))
                Comm.Parameters.AddWithValue("@nomode", Trim(TblCode.Rows(i)("nomode").ToString))
                Comm.Parameters.AddWithValue("@v_ch", Trim(TblCode.Rows(i)("v_ch").ToString))
                Comm.Parameters.AddWithValue("@h_ch", Trim(TblCode.Rows(i)("h_ch").ToString))
                Comm.Parameters.AddWithValue("@v_mab_a", Trim(TblCode.Rows(i)("v_mab_a").ToString))
                Comm.Parameters.AddWithValue("@h_mab_a", Trim(TblCode.Rows(i)("h_mab_a").ToString))
                Comm.Parameters.AddWithValue("@v_mab_h", Trim(TblCode.Rows(i)("v_mab_h").ToString))
                Comm.Parameters.AddWithValue("@h_mab_h", Trim(TblCode.Rows(i)("h_mab_h").ToString))
                Comm.Parameters.AddWithValue("@v_date_a", Trim(TblCode.Rows(i)("v_date_a").ToString))
                Comm.Parameters.AddWithValue("@h_date_a", Trim(TblCode.Rows(i)("h_date_a").ToString))
                Comm.Parameters.AddWithValue("@v_date_h", Trim(TblCode.Rows(i)("v_date_h").ToString))
                Comm.Parameters.AddWithValue("@h_date_h", Trim(TblCode.Rows(i)("h_date_h").ToString))
                Comm.Parameters.AddWithValue("@v_vagh", Trim(TblCode.Rows(i)("v_vagh").ToString))
                Comm.Parameters.AddWithValue("@h_vagh", Trim(TblCode.Rows(i)("h_vagh").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                ' chek is passed as the raw cell object; every other value in this block is
                ' trimmed text.
                Comm.Parameters.AddWithValue("@chek", TblCode.Rows(i)("chek"))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        'pish_farz
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads pish_farz for the selected code_dy values.
        CmdCodeMaraz26 = New SqlDataAdapter("select * from pish_farz " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz26.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz26.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Fourteen columns are copied, all as trimmed text.
                Comm.CommandText = "insert into pish_farz " & _
                            "( salmali, r, name_h, code_h, code_g, code_k, code_m, code_t, code_a, code_sh, code_b, code_da, code_dy, code_t2)" & _
                             "values(@salmali,@r,@name_h,@code_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                ' r is sent as trimmed text. A numeric cell such as 3 is therefore sent as "3" and
                ' converted by the server, and a DBNull becomes an empty string.
                Comm.Parameters.AddWithValue("@r", Trim(TblCode.Rows(i)("r").ToString))

                Comm.Parameters.AddWithValue("@name_h", Trim(TblCode.Rows(i)("name_h").ToString))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'sal_mali
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads sal_mali for the selected code_dy values.
        CmdCodeMaraz13 = New SqlDataAdapter("select * from sal_mali " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz13.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz13.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' sal_mali has no salmali column. Its ten columns start with code, name, shoro and
                ' payan, all copied as trimmed text.
                Comm.CommandText = "insert into sal_mali " & _
                            "( code, name, shoro, payan, name_sal_gabl, code_a, code_sh, code_b, code_da, code_dy)" & _
                             "values(@code, @name, @shoro, @payan, @name_sal_gabl, @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                Comm.Parameters.AddWithValue("@code", Trim(TblCode.Rows(i)("code").ToString))
                Comm.Parameters.AddWithValue("@name", Trim(TblCode.Rows(i)("name").ToString))
                Comm.Parameters.AddWithValue("@shoro", Trim(TblCode.Rows(i)("shoro").ToString))
                Comm.Parameters.AddWithValue("@payan", Trim(TblCode.Rows(i)("payan").ToString))
                Comm.Parameters.AddWithValue("@name_sal_gabl", Trim(TblCode.Rows(i)("name_sal_gabl").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'sanad1
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads sanad1 for the selected code_dy values.
        CmdCodeMaraz14 = New SqlDataAdapter("select * from sanad1 " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz14.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz14.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twenty-five columns are copied, and this block uses three binding styles: raw
                ' objects, Val and trimmed text. The closing ") values (" sits in the second piece
                ' of the string, so the two pieces must be edited together.
                Comm.CommandText = "insert into sanad1 " & _
                            "( salmali, code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, " & _
                                "code_sal, code_a, code_sh, code_b, code_da, code_dy, DateSabt, Ersal, Code_SSazman, ErsalFensaro, SabtKonandeh,  ErsalOmraniSaman, EditeSanad" & _
                                ") values (@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@sum_bad,@sum_bas,@ekhtalaf,@id,@noe,@code_sal,@code_a,@code_sh,@code_b,@code_da,@code_dy, @DateSabt, @Ersal, @Code_SSazman, @ErsalFensaro, @SabtKonandeh,  @ErsalOmraniSaman, @EditeSanad) "

                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_s", Trim(TblCode.Rows(i)("code_s").ToString))
                Comm.Parameters.AddWithValue("@date_s", Trim(TblCode.Rows(i)("date_s").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                ' taraz, sabt_m and sabt_g are passed as raw cell objects, so their type and NULLs
                ' are kept.
                Comm.Parameters.AddWithValue("@taraz", TblCode.Rows(i)("taraz"))
                Comm.Parameters.AddWithValue("@sabt_m", TblCode.Rows(i)("sabt_m"))
                Comm.Parameters.AddWithValue("@sabt_g", TblCode.Rows(i)("sabt_g"))
                ' Val parses the leading number in the text and returns a Double, so the parameter
                ' is sent as float. For example, Val("") is 0, so a DBNull becomes 0 rather than
                ' NULL, and Val("1,234") is 1 because Val stops at the comma. Val only accepts a
                ' period as the decimal point.
                Comm.Parameters.AddWithValue("@sum_bad", Val(TblCode.Rows(i)("sum_bad").ToString))
                Comm.Parameters.AddWithValue("@sum_bas", Val(TblCode.Rows(i)("sum_bas").ToString))
                Comm.Parameters.AddWithValue("@ekhtalaf", Val(TblCode.Rows(i)("ekhtalaf").ToString))
                ' id is trimmed text rather than Val, so any leading zeros or non-numeric
                ' characters reach the target unchanged.
                Comm.Parameters.AddWithValue("@id", Trim(TblCode.Rows(i)("id").ToString))
                Comm.Parameters.AddWithValue("@noe", Val(TblCode.Rows(i)("noe").ToString))
                ' noe and code_sal go through Val, so a DBNull or non-numeric text in either is
                ' stored as 0.
                Comm.Parameters.AddWithValue("@code_sal", Val(TblCode.Rows(i)("code_sal").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                ' DateSabt through EditeSanad are trimmed text, so a DateTime or Boolean cell
                ' among them is sent as its culture-formatted string for the server to convert.
                Comm.Parameters.AddWithValue("@DateSabt", Trim(TblCode.Rows(i)("DateSabt").ToString))
                Comm.Parameters.AddWithValue("@Ersal", Trim(TblCode.Rows(i)("Ersal").ToString))
                Comm.Parameters.AddWithValue("@Code_SSazman", Trim(TblCode.Rows(i)("Code_SSazman").ToString))

                Comm.Parameters.AddWithValue("@ErsalFensaro", Trim(TblCode.Rows(i)("ErsalFensaro").ToString))
                Comm.Parameters.AddWithValue("@SabtKonandeh", Trim(TblCode.Rows(i)("SabtKonandeh").ToString))
                Comm.Parameters.AddWithValue("@ErsalOmraniSaman", Trim(TblCode.Rows(i)("ErsalOmraniSaman").ToString))
                Comm.Parameters.AddWithValue("@EditeSanad", Trim(TblCode.Rows(i)("EditeSanad").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        'sanad2
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads sanad2 for the selected code_dy values.
        CmdCodeMaraz15 = New SqlDataAdapter("select * from sanad2 " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz15.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz15.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Forty-three columns are copied. The column list and the values list are each
                ' split into pieces, and each list's last piece closes it.
                Comm.CommandText = "insert into sanad2 " & _
                            "(salmali, code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md, code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d," & _
                              "   code_m1, code_m2, code_m3, code_m1d, code_m2d,code_m3d" & _
                            ")" & _
                             "values(" & _
                                         "@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@name_h_m,@sh_atf,@noe_atf,@shomare,@dae_ch,@code_hd,@code_gd,@code_kd,@code_md,@code_td,@vagh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@chek,@sh_fish,@code_t2d,@code_t2," & _
                                         "@code_goroh,@code_zirgoroh,@code_goroh_d,@code_zirgoroh_d  , @code_m1, @code_m2, @code_m3, @code_m1d, @code_m2d,@code_m3d)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_s", Trim(TblCode.Rows(i)("code_s").ToString))
                Comm.Parameters.AddWithValue("@r", Trim(TblCode.Rows(i)("r").ToString))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                ' The account code columns of sanad2 go through Val, unlike in the other tables,
                ' where codes are trimmed text. Val("0012") is 12, so leading zeros are dropped
                ' and the value is sent as a float.
                Comm.Parameters.AddWithValue("@code_g", Val(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Val(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Val(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Val(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_mh", Val(TblCode.Rows(i)("code_mh").ToString))
                Comm.Parameters.AddWithValue("@sharh_articl", Trim(TblCode.Rows(i)("sharh_articl").ToString))
                ' mab_bad and mab_bas are parsed by Val into a Double. A DBNull becomes 0, and a
                ' value with more digits than a Double holds (about 15 to 17 significant digits)
                ' is rounded before it reaches the server.
                Comm.Parameters.AddWithValue("@mab_bad", Val(TblCode.Rows(i)("mab_bad").ToString))
                Comm.Parameters.AddWithValue("@mab_bas", Val(TblCode.Rows(i)("mab_bas").ToString))
                Comm.Parameters.AddWithValue("@code_h_m", Trim(TblCode.Rows(i)("code_h_m").ToString))
                Comm.Parameters.AddWithValue("@name_h_m", Trim(TblCode.Rows(i)("name_h_m").ToString))
                Comm.Parameters.AddWithValue("@sh_atf", Val(TblCode.Rows(i)("sh_atf").ToString))
                Comm.Parameters.AddWithValue("@noe_atf", Trim(TblCode.Rows(i)("noe_atf").ToString))
                Comm.Parameters.AddWithValue("@shomare", Val(TblCode.Rows(i)("shomare").ToString))
                Comm.Parameters.AddWithValue("@dae_ch", Trim(TblCode.Rows(i)("dae_ch").ToString))
                Comm.Parameters.AddWithValue("@code_hd", Trim(TblCode.Rows(i)("code_hd").ToString))
                Comm.Parameters.AddWithValue("@code_gd", Val(TblCode.Rows(i)("code_gd").ToString))
                Comm.Parameters.AddWithValue("@code_kd", Val(TblCode.Rows(i)("code_kd").ToString))
                Comm.Parameters.AddWithValue("@code_md", Val(TblCode.Rows(i)("code_md").ToString))
                Comm.Parameters.AddWithValue("@code_td", Val(TblCode.Rows(i)("code_td").ToString))
                ' vagh and the five location codes are trimmed text, so only the columns wrapped
                ' in Val in this block are forced to numbers.
                Comm.Parameters.AddWithValue("@vagh", Trim(TblCode.Rows(i)("vagh").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                ' chek is passed as the raw cell object, as in moshakhasat_chek.
                Comm.Parameters.AddWithValue("@chek", TblCode.Rows(i)("chek"))
                Comm.Parameters.AddWithValue("@sh_fish", Trim(TblCode.Rows(i)("sh_fish").ToString))
                Comm.Parameters.AddWithValue("@code_t2d", Val(TblCode.Rows(i)("code_t2d").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Val(TblCode.Rows(i)("code_t2").ToString))

                ' The group, subgroup and code_m1/m2/m3 columns, including their counterparts
                ' ending in d, all go through Val. A DBNull in any of them is stored as 0.
                Comm.Parameters.AddWithValue("@code_goroh", Val(TblCode.Rows(i)("code_goroh").ToString))
                Comm.Parameters.AddWithValue("@code_zirgoroh", Val(TblCode.Rows(i)("code_zirgoroh").ToString))
                Comm.Parameters.AddWithValue("@code_goroh_d", Val(TblCode.Rows(i)("code_goroh_d").ToString))
                Comm.Parameters.AddWithValue("@code_zirgoroh_d", Val(TblCode.Rows(i)("code_zirgoroh_d").ToString))

                Comm.Parameters.AddWithValue("@code_m1", Val(TblCode.Rows(i)("code_m1").ToString))
                Comm.Parameters.AddWithValue("@code_m2", Val(TblCode.Rows(i)("code_m2").ToString))
                Comm.Parameters.AddWithValue("@code_m3", Val(TblCode.Rows(i)("code_m3").ToString))

                Comm.Parameters.AddWithValue("@code_m1d", Val(TblCode.Rows(i)("code_m1d").ToString))
                Comm.Parameters.AddWithValue("@code_m2d", Val(TblCode.Rows(i)("code_m2d").ToString))
                Comm.Parameters.AddWithValue("@code_m3d", Val(TblCode.Rows(i)("code_m3d").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        ' sanad2markazhazine
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads sanad2markazhazine for the selected code_dy values. The delete batch at the end
        ' has no statement for this table, so its rows stay in FENSAROAllBak and are copied again
        ' on a rerun.
        CmdCodeMaraz30 = New SqlDataAdapter("select * from sanad2markazhazine  " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz30.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz30.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Fourteen columns are copied. The first eight are trimmed text, and the last six
                ' go through Val.
                Comm.CommandText = "insert into sanad2markazhazine " & _
                            "(salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh, mab, code_m1, code_m2, code_m3)" & _
                             "values(@salmali, @code_s, @r, @code_a, @code_sh, @code_b, @code_da, @code_dy, @code_goroh, @code_zirgoroh, @mab, @code_m1, @code_m2, @code_m3)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_s", Trim(TblCode.Rows(i)("code_s").ToString))
                Comm.Parameters.AddWithValue("@r", Trim(TblCode.Rows(i)("r").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                Comm.Parameters.AddWithValue("@code_goroh", Val(TblCode.Rows(i)("code_goroh").ToString))
                Comm.Parameters.AddWithValue("@code_zirgoroh", Val(TblCode.Rows(i)("code_zirgoroh").ToString))
                ' mab goes through Val, so "250.75" becomes the Double 250.75 and an empty cell
                ' becomes 0.
                Comm.Parameters.AddWithValue("@mab", Val(TblCode.Rows(i)("mab").ToString))

                Comm.Parameters.AddWithValue("@code_m1", Val(TblCode.Rows(i)("code_m1").ToString))
                Comm.Parameters.AddWithValue("@code_m2", Val(TblCode.Rows(i)("code_m2").ToString))
                Comm.Parameters.AddWithValue("@code_m3", Val(TblCode.Rows(i)("code_m3").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'sharh
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads sharh for the selected code_dy values.
        CmdCodeMaraz16 = New SqlDataAdapter("select * from sharh " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz16.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz16.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Eight columns are copied. Like the Budget_Omrani tables, sharh has both code_sh
                ' and code_sha, and they stay separate values.
                Comm.CommandText = "insert into sharh " & _
                            "(salmali, code_sh, sharh, code_a, code_sha, code_b, code_da, code_dy)" & _
                             "values(@salmali, @code_sh, @sharh, @code_a, @code_sha, @code_b, @code_da, @code_dy)"

                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sha", Trim(TblCode.Rows(i)("code_sha").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'tafsili_hasab
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads tafsili_hasab for the selected code_dy values.
        CmdCodeMaraz17 = New SqlDataAdapter("select * from tafsili_hasab " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz17.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz17.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Eighteen columns are copied; g_fahal is the only one bound as a raw object.
                Comm.CommandText = "insert into tafsili_hasab " & _
                            "(salmali, code_g, code_k, code_m, code_t, name_t, sharh, g_fahal, code_h, m_h, maheat_h, code_a, code_sh, code_b, code_da, code_dy, noe_vabaste, code_boje)" & _
                             "values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@name_t", Trim(TblCode.Rows(i)("name_t").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                ' g_fahal keeps its source type and NULLs, as in moein_hasab.
                Comm.Parameters.AddWithValue("@g_fahal", TblCode.Rows(i)("g_fahal"))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@m_h", Trim(TblCode.Rows(i)("m_h").ToString))
                Comm.Parameters.AddWithValue("@maheat_h", Trim(TblCode.Rows(i)("maheat_h").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@noe_vabaste", Trim(TblCode.Rows(i)("noe_vabaste").ToString))
                Comm.Parameters.AddWithValue("@code_boje", Trim(TblCode.Rows(i)("code_boje").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        'tafsili_hasab2
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads tafsili_hasab2 for the selected code_dy values.
        CmdCodeMaraz18 = New SqlDataAdapter("select * from tafsili_hasab2 " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz18.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz18.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Nineteen columns are copied. These are the tafsili_hasab columns with name_t
                ' replaced by code_t2 and name_t2.
                Comm.CommandText = "insert into tafsili_hasab2 " & _
                            "( salmali, code_g, code_k, code_m, code_t, code_t2, name_t2, sharh, g_fahal, code_h, m_h, maheat_h, code_a, code_sh, code_b, code_da, code_dy, noe_vabaste, code_boje)" & _
                             "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_g", Trim(TblCode.Rows(i)("code_g").ToString))
                Comm.Parameters.AddWithValue("@code_k", Trim(TblCode.Rows(i)("code_k").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@code_t", Trim(TblCode.Rows(i)("code_t").ToString))
                Comm.Parameters.AddWithValue("@code_t2", Trim(TblCode.Rows(i)("code_t2").ToString))
                Comm.Parameters.AddWithValue("@name_t2", Trim(TblCode.Rows(i)("name_t2").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                ' g_fahal is again passed as the raw cell object, and all other values are trimmed
                ' text.
                Comm.Parameters.AddWithValue("@g_fahal", TblCode.Rows(i)("g_fahal"))
                Comm.Parameters.AddWithValue("@code_h", Trim(TblCode.Rows(i)("code_h").ToString))
                Comm.Parameters.AddWithValue("@m_h", Trim(TblCode.Rows(i)("m_h").ToString))
                Comm.Parameters.AddWithValue("@maheat_h", Trim(TblCode.Rows(i)("maheat_h").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@noe_vabaste", Trim(TblCode.Rows(i)("noe_vabaste").ToString))
                Comm.Parameters.AddWithValue("@code_boje", Trim(TblCode.Rows(i)("code_boje").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If


        'zirgroh_vabaste
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads zirgroh_vabaste for the selected code_dy values.
        CmdCodeMaraz19 = New SqlDataAdapter("select * from  zirgroh_vabaste " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz19.SelectCommand.CommandTimeout = 10000000
        CmdCodeMaraz19.Fill(TblCode)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblCode.Rows.Count > 0 Then
            For i = 0 To TblCode.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Fifteen columns are copied.
                Comm.CommandText = "insert into  zirgroh_vabaste " & _
                            "(  salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy, code_groh  , code_m1,code_m2,code_m3,code_boje)" & _
                             "values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh  , @code_m1,@code_m2,@code_m3,@code_boje)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblCode.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_m", Trim(TblCode.Rows(i)("code_m").ToString))
                Comm.Parameters.AddWithValue("@name_m", Trim(TblCode.Rows(i)("name_m").ToString))
                Comm.Parameters.AddWithValue("@sharh", Trim(TblCode.Rows(i)("sharh").ToString))
                ' gofl is passed as the raw cell object, so its type and any NULL carry over.
                Comm.Parameters.AddWithValue("@gofl", TblCode.Rows(i)("gofl"))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblCode.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblCode.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblCode.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblCode.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblCode.Rows(i)("code_dy").ToString))

                Comm.Parameters.AddWithValue("@code_groh", Trim(TblCode.Rows(i)("code_groh").ToString))

                ' code_m1, code_m2 and code_m3 go through Val and are sent as float, while code_m
                ' just above is trimmed text.
                Comm.Parameters.AddWithValue("@code_m1", Val(TblCode.Rows(i)("code_m1").ToString))
                Comm.Parameters.AddWithValue("@code_m2", Val(TblCode.Rows(i)("code_m2").ToString))
                Comm.Parameters.AddWithValue("@code_m3", Val(TblCode.Rows(i)("code_m3").ToString))
                Comm.Parameters.AddWithValue("@code_boje", Trim(TblCode.Rows(i)("code_boje").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        'zamayem
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads zamayem for the selected code_dy values into its own DataTable.
        CmdCodeMaraz20 = New SqlDataAdapter("select * from  zamayem " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz20.SelectCommand.CommandTimeout = 10000000

        ' TblZamayem is a fresh table local to this block, so no earlier rows can reach this loop.
        Dim TblZamayem As New DataTable
        CmdCodeMaraz20.Fill(TblZamayem)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If TblZamayem.Rows.Count > 0 Then
            For i = 0 To TblZamayem.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twelve columns are copied.
                Comm.CommandText = "insert into  zamayem " & _
                            "(   salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, name, name_file, id, format, size)" & _
                             "values( @salmali,@code_s,@code_a,@code_sh,@code_b,@code_da,@code_dy,@name,@name_file,@id,@format,@size)"
                Comm.Parameters.AddWithValue("@salmali", Trim(TblZamayem.Rows(i)("salmali").ToString))
                Comm.Parameters.AddWithValue("@code_s", Trim(TblZamayem.Rows(i)("code_s").ToString))
                Comm.Parameters.AddWithValue("@code_a", Trim(TblZamayem.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(TblZamayem.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(TblZamayem.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(TblZamayem.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(TblZamayem.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@name", Trim(TblZamayem.Rows(i)("name").ToString))
                ' name_file is passed as the raw cell object, so a byte array cell is sent as
                ' binary rather than being turned into the text "System.Byte[]" by ToString.
                Comm.Parameters.AddWithValue("@name_file", TblZamayem.Rows(i)("name_file"))

                Comm.Parameters.AddWithValue("@id", Trim(TblZamayem.Rows(i)("id").ToString))
                Comm.Parameters.AddWithValue("@format", Trim(TblZamayem.Rows(i)("format").ToString))
                Comm.Parameters.AddWithValue("@size", Trim(TblZamayem.Rows(i)("size").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try

            Next
        End If
        'samat
        TblCode = New DataTable
        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads samat for the selected code_dy values. The delete batch at the end has no
        ' statement for samat, so these rows remain in FENSAROAllBak.
        CmdCodeMaraz21 = New SqlDataAdapter("select * from  samat " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz21.SelectCommand.CommandTimeout = 10000000

        ' tblsamat is a fresh table local to this block.
        Dim tblsamat As New DataTable
        CmdCodeMaraz21.Fill(tblsamat)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        If tblsamat.Rows.Count > 0 Then
            For i = 0 To tblsamat.Rows.Count - 1
                Comm = New SqlCommand
                Comm.Connection = ClsFunction.setcon()
                ' Twenty-seven columns are copied, and samat has no salmali column.
                Comm.CommandText = "insert into  samat " & _
                             "( name1, name2, name3, name4, samat1, samat2, samat3, samat4, tayid_karbar, tayid_poshtiban, kontrol_boje, kotrol_sh_chek, code_a, code_sh, code_b, code_da, code_dy, kotrol_sh_fish, chap, new_sanad, h_v, h_m, h_p, h_b, h_ch, h_c, form_main)" & _
                             "values( @name1,@name2,@name3,@name4,@samat1,@samat2,@samat3,@samat4,@tayid_karbar,@tayid_poshtiban,@kontrol_boje,@kotrol_sh_chek,@code_a,@code_sh,@code_b,@code_da,@code_dy,@kotrol_sh_fish,@chap,@new_sanad,@h_v,@h_m,@h_p,@h_b,@h_ch,@h_c,@form_main)"
                Comm.Parameters.AddWithValue("@name1", Trim(tblsamat.Rows(i)("name1").ToString))
                Comm.Parameters.AddWithValue("@name2", Trim(tblsamat.Rows(i)("name2").ToString))
                Comm.Parameters.AddWithValue("@name3", Trim(tblsamat.Rows(i)("name3").ToString))
                Comm.Parameters.AddWithValue("@name4", Trim(tblsamat.Rows(i)("name4").ToString))
                Comm.Parameters.AddWithValue("@samat1", Trim(tblsamat.Rows(i)("samat1").ToString))
                Comm.Parameters.AddWithValue("@samat2", Trim(tblsamat.Rows(i)("samat2").ToString))
                Comm.Parameters.AddWithValue("@samat3", Trim(tblsamat.Rows(i)("samat3").ToString))
                Comm.Parameters.AddWithValue("@samat4", Trim(tblsamat.Rows(i)("samat4").ToString))
                ' tayid_karbar, tayid_poshtiban, kotrol_sh_chek, new_sanad and h_v through h_ch
                ' are passed as raw objects, so their types and NULLs are kept. The other columns
                ' are trimmed text.
                Comm.Parameters.AddWithValue("@tayid_karbar", tblsamat.Rows(i)("tayid_karbar"))
                Comm.Parameters.AddWithValue("@tayid_poshtiban", tblsamat.Rows(i)("tayid_poshtiban"))
                Comm.Parameters.AddWithValue("@kontrol_boje", Trim(tblsamat.Rows(i)("kontrol_boje").ToString))
                Comm.Parameters.AddWithValue("@kotrol_sh_chek", tblsamat.Rows(i)("kotrol_sh_chek"))
                Comm.Parameters.AddWithValue("@code_a", Trim(tblsamat.Rows(i)("code_a").ToString))
                Comm.Parameters.AddWithValue("@code_sh", Trim(tblsamat.Rows(i)("code_sh").ToString))
                Comm.Parameters.AddWithValue("@code_b", Trim(tblsamat.Rows(i)("code_b").ToString))
                Comm.Parameters.AddWithValue("@code_da", Trim(tblsamat.Rows(i)("code_da").ToString))
                Comm.Parameters.AddWithValue("@code_dy", Trim(tblsamat.Rows(i)("code_dy").ToString))
                Comm.Parameters.AddWithValue("@kotrol_sh_fish", Trim(tblsamat.Rows(i)("kotrol_sh_fish").ToString))
                Comm.Parameters.AddWithValue("@chap", Trim(tblsamat.Rows(i)("chap").ToString))
                Comm.Parameters.AddWithValue("@new_sanad", tblsamat.Rows(i)("new_sanad"))
                Comm.Parameters.AddWithValue("@h_v", tblsamat.Rows(i)("h_v"))
                Comm.Parameters.AddWithValue("@h_m", tblsamat.Rows(i)("h_m"))
                Comm.Parameters.AddWithValue("@h_p", tblsamat.Rows(i)("h_p"))
                Comm.Parameters.AddWithValue("@h_b", tblsamat.Rows(i)("h_b"))
                Comm.Parameters.AddWithValue("@h_ch", tblsamat.Rows(i)("h_ch"))
                Comm.Parameters.AddWithValue("@h_c", Trim(tblsamat.Rows(i)("h_c").ToString))
                Comm.Parameters.AddWithValue("@form_main", Trim(tblsamat.Rows(i)("form_main").ToString))

                Try
                    Comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        'dehyari

        Conbak.ChangeDatabase("FENSAROAllBak")

        ' Reads dehyari for the selected code_dy values into its own table. The SELECT runs while
        ' Conbak is on FENSAROAllBak, which the ChangeDatabase just before it sets.
        CmdCodeMaraz22 = New SqlDataAdapter("select * from  dehyari " & _
            " " & _
            " where code_dy in ( " & code_dy & ")" & _
                            " order by code_a,code_sh,code_b,code_da,code_dy", Conbak)
        CmdCodeMaraz22.SelectCommand.CommandTimeout = 10000000

        ' tblDehyari is a fresh table local to this block.
        Dim tblDehyari As New DataTable
        CmdCodeMaraz22.Fill(tblDehyari)
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

        ' A village whose dehyari row the company database keeps (a deleted village keeps it with
        ' sabt 0) gets no second row; the update below marks it registered again.
        If tblDehyari.Rows.Count > 0 Then
            For i = 0 To tblDehyari.Rows.Count - 1
                ' The dehyari inserts use SqlCom, again with a new command and a fresh setcon()
                ' connection for each row.
                SqlCom = New SqlCommand
                SqlCom.Connection = ClsFunction.setcon()
                ' Each location-code parameter appears twice in the text, in the SELECT list and
                ' in the NOT EXISTS subquery, but is bound only once. SQL Server allows a declared
                ' parameter to be referenced more than once.
                SqlCom.CommandText = "insert into dehyari " & _
                            "(code_a, code_sh, code_b, code_da, code_dy, name_dy, code_posty, tel, fax, adress, arm, codeing_p, sabt)" & _
                             "select @code_a,@code_sh,@code_b,@code_da,@code_dy,@name_dy,@code_posty,@tel,@fax,@adress,@arm,@codeing_p,@sabt" & _
                             " where not exists (select * from dehyari where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy)"
                SqlCom.Parameters.AddWithValue("@code_a", Trim(tblDehyari.Rows(i)("code_a").ToString))
                SqlCom.Parameters.AddWithValue("@code_sh", Trim(tblDehyari.Rows(i)("code_sh").ToString))
                SqlCom.Parameters.AddWithValue("@code_b", Trim(tblDehyari.Rows(i)("code_b").ToString))
                SqlCom.Parameters.AddWithValue("@code_da", Trim(tblDehyari.Rows(i)("code_da").ToString))
                SqlCom.Parameters.AddWithValue("@code_dy", Trim(tblDehyari.Rows(i)("code_dy").ToString))
                SqlCom.Parameters.AddWithValue("@name_dy", Trim(tblDehyari.Rows(i)("name_dy").ToString))
                SqlCom.Parameters.AddWithValue("@code_posty", Trim(tblDehyari.Rows(i)("code_posty").ToString))
                SqlCom.Parameters.AddWithValue("@tel", Trim(tblDehyari.Rows(i)("tel").ToString))
                SqlCom.Parameters.AddWithValue("@fax", Trim(tblDehyari.Rows(i)("fax").ToString))
                SqlCom.Parameters.AddWithValue("@adress", Trim(tblDehyari.Rows(i)("adress").ToString))
                ' arm and sabt are passed as raw objects. The sabt inserted here is the value from
                ' FENSAROAllBak, and the UPDATE below then sets sabt to '1' for every dehyari row
                ' in code_dy.
                SqlCom.Parameters.AddWithValue("@arm", tblDehyari.Rows(i)("arm"))
                SqlCom.Parameters.AddWithValue("@codeing_p", Trim(tblDehyari.Rows(i)("codeing_p").ToString))
                SqlCom.Parameters.AddWithValue("@sabt", tblDehyari.Rows(i)("sabt"))

                Try
                    SqlCom.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        objDbfunctions.FunQry(" update dehyari set  ", ClsFunction.DataType.DataTable)
        ' Runs on Conbak, which was last switched to Fensaro.set_data.databaseName, so it updates
        ' that database's dehyari. Inside each subquery, the unqualified code_dy and code_da refer
        ' to alias a, while dehyari.code_dy refers to the row being updated. Rows are therefore
        ' matched on code_dy and code_da only. With no match, isnull keeps the current Daraje or
        ' Jamiyat. For example, backup Daraje 3 for code_dy 101 and code_da 7 sets Daraje to 3. If
        ' two backup rows share that pair, the subquery returns two values, SQL Server raises an
        ' error, and it is not caught.
        SqlCom = New SqlCommand(" update dehyari set sabt='1',Daraje=isnull((select Daraje from FENSAROAllBak.dbo.dehyari as a where dehyari.code_dy=code_dy and dehyari.code_da=code_da   ),Daraje),Jamiyat=isnull((select Jamiyat from FENSAROAllBak.dbo.dehyari as a where dehyari.code_dy=code_dy and dehyari.code_da=code_da   ),Jamiyat) where  code_dy in ( " & code_dy & ")", Conbak)
        ' This UPDATE and the one below are the statements that set the 10,000,000-second timeout
        ' on a SqlCommand directly rather than on an adapter.
        SqlCom.CommandTimeout = 10000000
        SqlCom.ExecuteNonQuery()

        ' Conbak must be back on FENSAROAllBak before the next UPDATE and the delete batch, since
        ' both name their tables without a database prefix.
        Conbak.ChangeDatabase("FENSAROAllBak")
        ' Marks the selected dehyari rows in FENSAROAllBak with sabt 0 instead of deleting them.
        ' The delete batch has no statement for dehyari.
        SqlCom = New SqlCommand(" update dehyari set sabt='0' where  code_dy in ( " & code_dy & ")", Conbak)
        SqlCom.CommandTimeout = 10000000
        SqlCom.ExecuteNonQuery()

        ' str_sql collects every DELETE into one batch, and each piece starts with a space so the
        ' statements stay separated once joined.
        str_sql = ""


        ' Each DELETE uses the same IN list as the reads, so it removes exactly the rows the
        ' matching SELECT returned, plus any that match code_dy and were added since. Rows whose
        ' insert was skipped above are removed as well.
        str_sql = str_sql & " delete   from amzakonadegan  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from Budget_Omrani_Amaliat  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from Budget_Omrani_Vahed  where code_dy in ( " & code_dy & ")"


        str_sql = str_sql & " delete   from budje_date  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from budje_pishnahadi_daramad  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from budje_pishnahadi_hazinejari  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from budje_pishnahadi_hazineomrani  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from budje_pishnahadi_hazineomrani_amaliatproge  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from budje_pishnahadi_hazineomrani_manabetamin  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from dasta_chek  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from ertabat_groh_vabaste  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from ertabat_zirgroh_vabaste  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from goroh_hasab  where code_dy in ( " & code_dy & ")"

        ' groh_vabaste is cleared in FENSAROAllBak for the same code_dy values, although no block
        ' in this method reads that table.
        str_sql = str_sql & " delete   from groh_vabaste  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from kol_hasab  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from moein_hasab  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from moror_dasta_chek  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from moshakhasat_chek  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from pish_farz  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from sal_mali  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from sanad1  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from sanad2  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from sharh  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from tafsili_hasab  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from tafsili_hasab2  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from zamayem  where code_dy in ( " & code_dy & ")"

        str_sql = str_sql & " delete   from zirgroh_vabaste  where code_dy in ( " & code_dy & ")"

        ' The batch runs on Conbak, which is on FENSAROAllBak at this point, so the deletes hit
        ' the backup tables and not the working ones.
        ExeCode = New SqlCommand(str_sql, Conbak)
        ExeCode.CommandTimeout = 10000000
        ' As at the start, a failure here closes the splash screen and is rethrown. By then all
        ' copies and both dehyari updates have already been made, so a rerun would insert the
        ' remaining backup rows a second time.
        Try
            ExeCode.ExecuteNonQuery()
        Catch ex As Exception
            SplashScreen1.Close()
            Throw
        End Try

        ' Reached only when the delete batch succeeds. This is the one place the splash screen is
        ' closed on the normal path.
        SplashScreen1.Close()

    End Sub

End Class
