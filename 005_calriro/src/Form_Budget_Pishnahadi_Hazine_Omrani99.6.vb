' Saves the selected row of DataGridView1 into budje_pishnahadi_hazineomrani_manabetamin under the
' form's current key values, then refreshes the grid's totals. The prefix in noe_filde ("pi_",
' "ms_", "p_mt_" or "mt_") picks the column used to find the row and which column pairs get
' written: "pi_" writes all four pairs, "ms_" the ms_, mt_ and p_mt_ pairs, "p_mt_" the mt_ and
' p_mt_ pairs, and "mt_" only its own. sabt_manabe_tamin looks up, inserts or updates, stores the
' other amounts, sums the grid, and then calls set_jammablag and sabt_asli. AddKeyParameters binds
' the key values that every WHERE clause shares. Option Compare Text makes the = tests on the
' prefix case-insensitive.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only on DataGridView1.CurrentRow. Cell 0 is the match value, cell 3 is the amount
    ''' written to the prefixed columns, and cells 1, 2 and 4 go to the unprefixed amount columns.
    ''' Each Value.ToString() call throws if that cell's Value is Nothing.
    ''' </summary>
    Private Sub sabt_manabe_tamin()

        ' Filled only to learn whether a matching row exists; the branches test its Rows.Count and
        ' read no values from it.
        Dim ds As New DataTable
        Dim cmd1 As New SqlClient.SqlCommand
        cmd1.Connection = ClsFunction.setcon()
        ' Bound to cmd1 before any CommandText is set. Every insert and update below reuses this
        ' one @manbae_tamin for both the match column and each *_manbae_tamin column it writes.
        cmd1.Parameters.AddWithValue("@manbae_tamin", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim()))

        ' Only the column name is built by concatenation: for example "ms_" & "manbae_tamin" gives
        ' ms_manbae_tamin. All values go in as parameters, so the lookup uses the same column that
        ' the later update WHERE clauses use.
        Dim cmdSelect As New SqlClient.SqlCommand("SELECT     pi_manbae_tamin  FROM     budje_pishnahadi_hazineomrani_manabetamin where " & noe_filde & "manbae_tamin=@manbae_tamin and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2", cmd1.Connection)
        cmdSelect.Parameters.AddWithValue("@manbae_tamin", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim()))
        AddKeyParameters(cmdSelect)
        Dim da As New SqlClient.SqlDataAdapter(cmdSelect)
        da.Fill(ds)
        ' The four prefix blocks are separate If statements, not ElseIf. At most one of them runs,
        ' and a prefix outside the four skips the save and goes straight to the amount update and
        ' totals.
        If noe_filde = "pi_" Then
            If ds.Rows.Count < 1 Then
                ' Binds the key parameters by hand rather than through AddKeyParameters. Either
                ' way, each path adds the eleven key names to cmd1 exactly once.
                cmd1.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @manbae_tamin, @pi_etabar_pishnahadi, @manbae_tamin, @ms_etabar_pishnahadi, @manbae_tamin, @mt_etabar_pishnahadi, @manbae_tamin,@p_mt_etabar_pishnahadi)"

                cmd1.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                cmd1.Parameters.AddWithValue("@code_g", code_g)
                cmd1.Parameters.AddWithValue("@code_k", code_k)
                cmd1.Parameters.AddWithValue("@code_m", code_m)
                cmd1.Parameters.AddWithValue("@code_t", code_t)
                cmd1.Parameters.AddWithValue("@code_t2", code_t2)
                cmd1.Parameters.AddWithValue("@code_a", code_a)
                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd1.Parameters.AddWithValue("@code_b", code_b)
                cmd1.Parameters.AddWithValue("@code_da", code_da)
                cmd1.Parameters.AddWithValue("@code_dy", code_dy)

            Else
                ' Reached when the lookup found a row. The row is matched on pi_manbae_tamin and
                ' rewrites all four name and amount pairs with the current values.
                cmd1.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set pi_manbae_tamin=@manbae_tamin,pi_etabar_pishnahadi=@pi_etabar_pishnahadi,ms_manbae_tamin=@manbae_tamin,ms_etabar_pishnahadi=@ms_etabar_pishnahadi,mt_manbae_tamin=@manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi, p_mt_manbae_tamin=@manbae_tamin, p_mt_etabar_pishnahadi=@p_mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=@manbae_tamin and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                AddKeyParameters(cmd1)
                cmd1.CommandType = CommandType.Text
            End If
            Try
                ' Val stops at the first character it cannot read, so commas are stripped first.
                ' Val("1,200") would give 1, but Val("1200") gives 1200; an empty cell gives 0.
                ' The same number is copied into all four amount columns.
                cmd1.Parameters.AddWithValue("@pi_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
                cmd1.Parameters.AddWithValue("@ms_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
                cmd1.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
                cmd1.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            Catch ex As Exception
            End Try
            ' In this "pi_" block, any exception from the insert or update is caught and dropped,
            ' so the method still goes on to the amount update and the totals.
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        End If
        ' The ms_ stage leaves the pi_ columns untouched. Its insert and update write only the
        ' ms_, mt_ and p_mt_ pairs.
        If noe_filde = "ms_" Then
            If ds.Rows.Count < 1 Then
                cmd1.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,  ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @manbae_tamin, @ms_etabar_pishnahadi, @manbae_tamin, @mt_etabar_pishnahadi, @manbae_tamin, @p_mt_etabar_pishnahadi)"

                cmd1.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                cmd1.Parameters.AddWithValue("@code_g", code_g)
                cmd1.Parameters.AddWithValue("@code_k", code_k)
                cmd1.Parameters.AddWithValue("@code_m", code_m)
                cmd1.Parameters.AddWithValue("@code_t", code_t)
                cmd1.Parameters.AddWithValue("@code_t2", code_t2)
                cmd1.Parameters.AddWithValue("@code_a", code_a)
                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd1.Parameters.AddWithValue("@code_b", code_b)
                cmd1.Parameters.AddWithValue("@code_da", code_da)
                cmd1.Parameters.AddWithValue("@code_dy", code_dy)

            Else
                cmd1.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set ms_manbae_tamin=@manbae_tamin,ms_etabar_pishnahadi=@ms_etabar_pishnahadi,mt_manbae_tamin=@manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi, p_mt_manbae_tamin=@manbae_tamin, p_mt_etabar_pishnahadi=@p_mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=@manbae_tamin and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                AddKeyParameters(cmd1)
                cmd1.CommandType = CommandType.Text
            End If
            cmd1.Parameters.AddWithValue("@ms_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            cmd1.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            cmd1.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            ' In this block, a failed execute is not caught, so the exception leaves the method
            ' before the totals and the follow-up calls run.
            cmd1.ExecuteNonQuery()
        End If
        ' The p_mt_ stage also overwrites the mt_ pair, while the mt_ stage below writes only mt_.
        If noe_filde = "p_mt_" Then
            If ds.Rows.Count < 1 Then
                cmd1.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @manbae_tamin, @mt_etabar_pishnahadi, @manbae_tamin, @p_mt_etabar_pishnahadi)"

                cmd1.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                cmd1.Parameters.AddWithValue("@code_g", code_g)
                cmd1.Parameters.AddWithValue("@code_k", code_k)
                cmd1.Parameters.AddWithValue("@code_m", code_m)
                cmd1.Parameters.AddWithValue("@code_t", code_t)
                cmd1.Parameters.AddWithValue("@code_t2", code_t2)
                cmd1.Parameters.AddWithValue("@code_a", code_a)
                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd1.Parameters.AddWithValue("@code_b", code_b)
                cmd1.Parameters.AddWithValue("@code_da", code_da)
                cmd1.Parameters.AddWithValue("@code_dy", code_dy)

            Else
                cmd1.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin=@manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi, p_mt_manbae_tamin=@manbae_tamin, p_mt_etabar_pishnahadi=@p_mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=@manbae_tamin and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                AddKeyParameters(cmd1)
                cmd1.CommandType = CommandType.Text
            End If
            cmd1.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            cmd1.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            cmd1.ExecuteNonQuery()
        End If
        If noe_filde = "mt_" Then
            If ds.Rows.Count < 1 Then
                cmd1.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,  mt_manbae_tamin, mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @manbae_tamin, @mt_etabar_pishnahadi)"

                cmd1.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                cmd1.Parameters.AddWithValue("@code_g", code_g)
                cmd1.Parameters.AddWithValue("@code_k", code_k)
                cmd1.Parameters.AddWithValue("@code_m", code_m)
                cmd1.Parameters.AddWithValue("@code_t", code_t)
                cmd1.Parameters.AddWithValue("@code_t2", code_t2)
                cmd1.Parameters.AddWithValue("@code_a", code_a)
                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd1.Parameters.AddWithValue("@code_b", code_b)
                cmd1.Parameters.AddWithValue("@code_da", code_da)
                cmd1.Parameters.AddWithValue("@code_dy", code_dy)

            Else
                ' The mt_ stage touches only mt_manbae_tamin and mt_etabar_pishnahadi. The other
                ' prefixed columns of an existing row keep their values.
                cmd1.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin=@manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=@manbae_tamin and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                AddKeyParameters(cmd1)
                cmd1.CommandType = CommandType.Text
            End If
            cmd1.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim(), ",", "")))
            cmd1.ExecuteNonQuery()
        End If
        ' Runs after the insert or update above, so it can find that row. Each insert sets the
        ' column named by the prefix, and this WHERE clause matches on that same column. The three
        ' amounts come from Val as Doubles and are placed in the SQL text as quoted literals.
        Dim cmdUpdate As New SqlClient.SqlCommand(" update budje_pishnahadi_hazineomrani_manabetamin  set amalkardSalhagabl='" & Val(Replace(DataGridView1.CurrentRow.Cells(1).Value.ToString().Trim(), ",", "")) & "',amalkardSalgabl='" & Val(Replace(DataGridView1.CurrentRow.Cells(2).Value.ToString().Trim(), ",", "")) & "' ,etebarsalbad='" & Val(Replace(DataGridView1.CurrentRow.Cells(4).Value.ToString().Trim(), ",", "")) & "'  where " & noe_filde & "manbae_tamin=@manbae_tamin and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2", cmd1.Connection)
        cmdUpdate.Parameters.AddWithValue("@manbae_tamin", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim()))
        AddKeyParameters(cmdUpdate)
        Try
            cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        ' Cell 5 becomes the sum of cells 1 to 4 with commas removed. For example, "1,200", "300",
        ' "500" and "" give 1200 + 300 + 500 + 0 = 2000.
        DataGridView1.CurrentRow.Cells(5).Value = Val(Replace(DataGridView1.CurrentRow.Cells(1).Value.ToString(), ",", "")) _
                                               + Val(Replace(DataGridView1.CurrentRow.Cells(2).Value.ToString(), ",", "")) _
                                               + Val(Replace(DataGridView1.CurrentRow.Cells(3).Value.ToString(), ",", "")) _
                                           + Val(Replace(DataGridView1.CurrentRow.Cells(4).Value.ToString(), ",", ""))

        Try
            If DataGridView1.Rows.Count > 0 Then
                Dim jamAmalkardHagabl As Double = 0
                Dim jamAmalKardMonghaza As Double = 0
                Dim jamEtabarBadKol As Double = 0
                Dim jamEtebarBadMantagh As Double = 0
                Dim jamJamAmalkard As Double = 0


                ' Stops at Count - 2, so the last row is left out. That row serves as the totals
                ' row and receives the column sums below. With a single row the loop does not run,
                ' and that row's cells 1 to 5 are set to 0.
                For i1 As Integer = 0 To DataGridView1.Rows.Count - 2
                    jamAmalkardHagabl = jamAmalkardHagabl + Val(Replace(DataGridView1.Rows(i1).Cells(1).Value.ToString(), ",", ""))

                    jamAmalKardMonghaza = jamAmalKardMonghaza + Val(Replace(DataGridView1.Rows(i1).Cells(2).Value.ToString(), ",", ""))

                    jamEtabarBadKol = jamEtabarBadKol + Val(Replace(DataGridView1.Rows(i1).Cells(3).Value.ToString(), ",", ""))

                    jamEtebarBadMantagh = jamEtebarBadMantagh + Val(Replace(DataGridView1.Rows(i1).Cells(4).Value.ToString(), ",", ""))

                    jamJamAmalkard = jamJamAmalkard + Val(Replace(DataGridView1.Rows(i1).Cells(5).Value.ToString(), ",", ""))


                Next
                ' If any summed cell's Value is Nothing, ToString throws inside the loop, and the
                ' empty Catch leaves the totals row unchanged.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1).Value = jamAmalkardHagabl

                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(2).Value = jamAmalKardMonghaza

                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(3).Value = jamEtabarBadKol

                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = jamEtebarBadMantagh

                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value = jamJamAmalkard
            End If
        Catch ex As Exception
        End Try


        ' Called only after the grid and its totals row have been updated.
        set_jammablag()

        ' Passes True to sabt_asli when sabt_form = True and False in every other case.
        If sabt_form = True Then

            Call sabt_asli(True)

        Else

            Call sabt_asli(False)

        End If
    End Sub

    Private Sub AddKeyParameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", Trim(id_salmali))
        cmd.Parameters.AddWithValue("@code_g", code_g)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@code_t", code_t)
        cmd.Parameters.AddWithValue("@code_t2", code_t2)
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
    End Sub

End Class
