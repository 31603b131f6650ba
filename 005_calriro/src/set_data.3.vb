' Rewrites the five code columns code_g_daramad through code_t2_daramad in the tables
' nagde_vagozari_bank and daryaft_daramad from old combinations to new ones, but only when
' set_narmafzar.NoeMali is 1 and salmali is 1400. The one shared method escapes five filter values
' and builds a single SQL batch with one UPDATE per old-to-new pair for each table. It sends that
' batch to objDbfunctions.FunQry in one call. Every UPDATE sets tavizcode99=1 on the rows it
' changes and matches only rows still at 0, so within a run a row is rewritten at most once, and a
' repeat call leaves converted rows alone. Option Compare Text makes VB string comparisons in this
' file, such as the empty check before execution, case-insensitive.
Option Compare Text

Partial Public Class set_data
    ''' <summary>
    ''' Returns nothing and does not report how many rows changed. Each statement narrows its rows
    ''' to one set of code_a, code_sh, code_b, code_da and code_dy values, so a caller converting
    ''' several such sets has to update those shared values and call again for each set.
    ''' </summary>
    Public Shared Sub setcodedaramad1400shahrdari()

        ' Both tests are joined with And rather than AndAlso, so both sides are evaluated. For any
        ' other NoeMali or year the method returns without touching the database. Note that
        ' salmali gates the run here, while id_salmali is the value the SQL filters on.
        If set_narmafzar.NoeMali = 1 And salmali = 1400 Then

            ' Doubling each single quote keeps a value inside its quoted SQL literal. For example,
            ' a code_a of 12'3 becomes 12''3, which the database reads back as 12'3 inside '...'.
            ' id_salmali is not escaped, because it is appended with & and placed in the SQL
            ' unquoted, as a number.
            Dim codeA As String = Replace(code_a, "'", "''")
            ' The same quote doubling is applied to each of the other four filter values, because
            ' all five are spliced into every WHERE clause below.
            Dim codeSh As String = Replace(code_sh, "'", "''")
            Dim codeB As String = Replace(code_b, "'", "''")
            Dim codeDa As String = Replace(code_da, "'", "''")
            Dim codeDy As String = Replace(code_dy, "'", "''")

            Dim sql As String = ""
            ' Sixteen UPDATEs on nagde_vagozari_bank run in the order written, and they are
            ' separated only by spaces, with no semicolons. Every statement keeps code_g_daramad=7
            ' and code_k_daramad=1 and changes only the last three codes. The tavizcode99=0 guard
            ' is what stops chained remaps. The sixth statement turns 3.1.9 into 1.2.14, and the
            ' tenth turns 1.2.14 into 1.2.90. Without the guard, a 3.1.9 row would end at 1.2.90.
            ' Likewise, 6.2.90 becomes 6.2.10 before 6.2.8 and 6.2.9 become 6.2.90, and the flag
            ' keeps those later rows from reaching 6.2.10.
            sql = "" +
                    " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=5, code_t_daramad=1, code_t2_daramad=5" +
                    " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=1  and code_t2_daramad=6  and salmali=" & id_salmali & "  and code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                    "' and code_dy='" + codeDy + "'  and  tavizcode99=0 " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=4, code_t2_daramad=10" +
                    " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=7  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                    "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=4, code_t_daramad=1, code_t2_daramad=9" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=2 and code_t_daramad=1  and code_t2_daramad=3  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'    and  tavizcode99=0 " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=4, code_t_daramad=1, code_t2_daramad=10" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=2 and code_t_daramad=1  and code_t2_daramad=4  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=3, code_t_daramad=1, code_t2_daramad=12" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=2 and code_t_daramad=1  and code_t2_daramad=7  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=14" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=3 and code_t_daramad=1  and code_t2_daramad=9  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'    and  tavizcode99=0 " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=6, code_t_daramad=2, code_t2_daramad=10" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=6 and code_t_daramad=2  and code_t2_daramad=90  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=10  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=13  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=14  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=16  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=3, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=3 and code_t_daramad=2  and code_t2_daramad=1  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'    and  tavizcode99=0 " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=3, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=3 and code_t_daramad=2  and code_t2_daramad=2  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=4, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=4 and code_t_daramad=2  and code_t2_daramad=1  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=6, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=6 and code_t_daramad=2  and code_t2_daramad=8  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0   " +
                      " update  nagde_vagozari_bank  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=6, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=6 and code_t_daramad=2  and code_t2_daramad=9  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  "

            ' The same sixteen old-to-new pairs, with the same filters and in the same order, are
            ' applied to daryaft_daramad, so both tables end with matching codes. Any mapping
            ' added or changed above must be mirrored here in the same position to keep the tables
            ' in step. As with the first table, 1.1.6 becomes 5.1.5 and is flagged. The fact that
            ' no later statement targets 5.1.5 does not matter, because the tavizcode99=0 guard
            ' already excludes flagged rows.
            sql = sql +
                    " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=5, code_t_daramad=1, code_t2_daramad=5" +
                    " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=1  and code_t2_daramad=6  and salmali=" & id_salmali & "  and code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                    "' and code_dy='" + codeDy + "'  and  tavizcode99=0 " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=4, code_t2_daramad=10" +
                    " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=7  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                     "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=4, code_t_daramad=1, code_t2_daramad=9" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=2 and code_t_daramad=1  and code_t2_daramad=3  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'    and  tavizcode99=0 " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=4, code_t_daramad=1, code_t2_daramad=10" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=2 and code_t_daramad=1  and code_t2_daramad=4  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=3, code_t_daramad=1, code_t2_daramad=12" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=2 and code_t_daramad=1  and code_t2_daramad=7  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=14" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=3 and code_t_daramad=1  and code_t2_daramad=9  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'    and  tavizcode99=0 " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=6, code_t_daramad=2, code_t2_daramad=10" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=6 and code_t_daramad=2  and code_t2_daramad=90  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=10  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=13  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=14  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=1, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=1 and code_t_daramad=2  and code_t2_daramad=16  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=3, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=3 and code_t_daramad=2  and code_t2_daramad=1  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'    and  tavizcode99=0 " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=3, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=3 and code_t_daramad=2  and code_t2_daramad=2  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=4, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=4 and code_t_daramad=2  and code_t2_daramad=1  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=6, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=6 and code_t_daramad=2  and code_t2_daramad=8  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0   " +
                      " update  daryaft_daramad  set  tavizcode99=1,code_g_daramad=7, code_k_daramad=1, code_m_daramad=6, code_t_daramad=2, code_t2_daramad=90" +
                      " where  code_g_daramad=7 and code_k_daramad=1 and  code_m_daramad=6 and code_t_daramad=2  and code_t2_daramad=9  and salmali=" & id_salmali & "  and  code_a='" + codeA + "'  and code_sh='" + codeSh + "' and code_b='" + codeB + "' and code_da='" + codeDa +
                      "' and code_dy='" + codeDy + "'   and  tavizcode99=0  "
            ' The string is built entirely from the literals and values above, and execution is
            ' skipped only if it comes out empty. Under Option Compare Text this comparison
            ' ignores case, which makes no difference for an empty check.
            If sql <> "" Then
                ' All 32 statements go to FunQry in a single call with DataTable as the requested
                ' result type, and nothing returned is kept. No transaction or row count is
                ' handled in this method, so what happens if one statement fails partway through
                ' depends on FunQry and the database.
                objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
            End If

        End If
    End Sub

End Class
