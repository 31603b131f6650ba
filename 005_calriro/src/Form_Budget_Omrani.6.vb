' Saves the grid's current row into two tables. The first table holds detail columns and *_sabt
' flags for four stages. The second holds, per stage, a source label and the amount typed in the
' grid's current cell. Both are keyed by the year value, five codes held in set_data and five
' codes read from grid cells 4 to 8. The value of noe_filde ("pi_", "ms_", "p_mt_" or "mt_") picks
' the stage, and for each table an existence check decides between insert and update. Option
' Compare Text makes those prefix comparisons case-insensitive, so "PI_" selects the same block as
' "pi_".
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: check the first table, build one insert or update for the
    ''' stage, execute it, then repeat the check, build and execute for the second table. Each table
    ''' is checked on its own, so one key can get an update in one table and an insert in the other.
    ''' The two statements run on separate commands with no shared transaction. If the second
    ''' throws, the first table's change stays in place.
    ''' </summary>
    Private Sub sabt2()
        ' The Catch at the end is empty, so any failure ends the method with no message, and every
        ' step after it is skipped. Failures include a grid cell whose Value is Nothing (ToString
        ' throws), a missing current row, a database error, or a stage value matching no prefix.
        Try
            ' Decides whether the stage being saved writes 1 or 0 into its own *_sabt flag. It
            ' starts False and nothing in this method assigns it again, so as written each block
            ' takes the 0 path for its own flag.
            Dim flag_mariya As Boolean = False
            ' Reused for both existence checks. Only its row count is read: fewer than one row
            ' leads to an insert, and one or more rows lead to an update.
            Dim dt_flag As DataTable
            dt_flag = New DataTable
            ' Codes from cells 4 to 8 go through Val, which skips spaces and stops at the first
            ' non-numeric character. So " 1 2" gives 12, "12abc" gives 12, and empty or
            ' non-numeric text gives 0, so a blank cell matches code 0. These numbers are compared
            ' as quoted text, and salmali is compared unquoted as Val of id_salmali. The later
            ' insert and update use the same ten keys plus the year, so any change to the key
            ' columns has to be made in the check and in every statement below.
            dt_flag = objDbfunctions.FunQry("select code_g  from budje_pishnahadi_hazineomrani where code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "'  and  code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "'   and  code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "' and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "'     and   code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            ' cmd writes the first table and cmd2 the second. They are separate objects because
            ' both statements use the same parameter names (@code_g, @code_a and so on), and
            ' adding those names twice to one command would clash.
            Dim cmd As SqlCommand
            Dim cmd2 As SqlCommand
            ' Holds the label written into the *_manbae_tamin columns of the second table. It is
            ' also part of that table's update filter.
            Dim noe_daramad As String
            '-----------------------------------------------------------budje_pishnahadi_hazineomrani()----------------------------------------------------------------------------

            cmd = New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            ' First stage. Every detail column of all four stages (pi_, ms_, mt_, p_mt_) is reset,
            ' no stage is marked as done, and pi_sabt is taken from flag_mariya.
            If noe_filde = "pi_" Then
                ' With no matching row, an insert is built. If several rows already match, the
                ' update below changes all of them, since its WHERE uses the same keys as the
                ' check.
                If dt_flag.Rows.Count < 1 Then
                    ' The insert sends every key as a parameter: salmali as the trimmed text of
                    ' id_salmali, the five grid codes as the Double returned by Val, and the five
                    ' set_data codes as they are. Each @name in the text needs an AddWithValue
                    ' call before ExecuteNonQuery, or SQL Server rejects the statement for an
                    ' undeclared variable. The stage columns are added after the If, so insert and
                    ' update share them.
                    cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani, pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt ,p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi,  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @pi_salshoro, @pi_salpayan, @pi_modateejra, @pi_olaviat, @pi_address, @pi_karfarma, @pi_paymani,@pi_amani, @pi_garardadi,@pi_sayer,@pi_moamalati,@pi_tamalok,@pi_ejrayi,@pi_jadid,@pi_nimasakhte,@pi_mostamer,@ms_salshoro,@ms_salpayan,@ms_modateejra,@ms_olaviat,@ms_address,@ms_karfarma,@ms_paymani,@ms_amani,@ms_garardadi,@ms_sayer,@ms_moamalati,@ms_tamalok,@ms_ejrayi,@ms_jadid,@ms_nimasakhte,@ms_mostamer,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"
                    cmd.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    ' Cells 4 to 8 are read as code_g, code_k, code_m, code_t and code_t2, in that
                    ' order. Moving or inserting grid columns changes which values are saved here,
                    ' in every other block and in every WHERE clause.
                    cmd.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    ' On this path the set_data codes are passed as they are. The update path
                    ' appends an empty string instead, and in VB Nothing & "" yields "", so a code
                    ' that is Nothing becomes an empty string only when updating.
                    cmd.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The update puts salmali and the five grid codes into the WHERE by string
                    ' concatenation, and passes code_a to code_dy as parameters. Here salmali is
                    ' Trim of id_salmali, while the existence check used Val of it; for " 7 " both
                    ' give 7. The SET list names every stage's detail columns and all four flags,
                    ' matching the values added after the If.
                    cmd.CommandText = " update budje_pishnahadi_hazineomrani set pi_salshoro=@pi_salshoro, pi_salpayan=@pi_salpayan, pi_modateejra=@pi_modateejra, pi_olaviat=@pi_olaviat, pi_address=@pi_address, pi_karfarma=@pi_karfarma, pi_paymani=@pi_paymani, pi_amani=@pi_amani, pi_garardadi=@pi_garardadi, pi_sayer=@pi_sayer, pi_moamalati=@pi_moamalati, pi_tamalok=@pi_tamalok, pi_ejrayi=@pi_ejrayi, pi_jadid=@pi_jadid, pi_nimasakhte=@pi_nimasakhte, pi_mostamer=@pi_mostamer, ms_salshoro=@ms_salshoro, ms_salpayan=@ms_salpayan, ms_modateejra=@ms_modateejra, ms_olaviat=@ms_olaviat, ms_address=@ms_address, ms_karfarma=@ms_karfarma, ms_paymani=@ms_paymani, ms_amani=@ms_amani, ms_garardadi=@ms_garardadi, ms_sayer=@ms_sayer, ms_moamalati=@ms_moamalati, ms_tamalok=@ms_tamalok, ms_ejrayi=@ms_ejrayi, ms_jadid=@ms_jadid, ms_nimasakhte=@ms_nimasakhte, ms_mostamer=@ms_mostamer, mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt,p_mt_sabt=@p_mt_sabt, mt_sabt=@mt_sabt, p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra, p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi, p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi, p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer where   salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    ' Only the five set_data codes are parameters on this path, because the year
                    ' and grid codes are already in the text. @salmali and @code_g to @code_t2 are
                    ' not added here, so the update text must not refer to them.
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    ' CommandType.Text is also the default, so the insert path, which does not set
                    ' it, runs the same way.
                    cmd.CommandType = CommandType.Text
                End If

                ' Shared by insert and update. Every stage-detail value is fixed to 0, and each
                ' address and karfarma column to an empty string, so a save at this stage clears
                ' whatever the four stages held before. None of these values comes from the grid;
                ' the entered amount goes only to the second table.
                cmd.Parameters.AddWithValue("@pi_salshoro", (0))
                cmd.Parameters.AddWithValue("@pi_salpayan", (0))
                cmd.Parameters.AddWithValue("@pi_modateejra", (0))
                cmd.Parameters.AddWithValue("@pi_olaviat", (0))
                ' The two text columns of each stage take an empty string rather than 0, in this
                ' block and in the matching lines of every stage below.
                cmd.Parameters.AddWithValue("@pi_address", (""))
                cmd.Parameters.AddWithValue("@pi_karfarma", (""))
                cmd.Parameters.AddWithValue("@pi_paymani", (0))
                cmd.Parameters.AddWithValue("@pi_amani", (0))
                cmd.Parameters.AddWithValue("@pi_garardadi", (0))
                cmd.Parameters.AddWithValue("@pi_sayer", (0))
                cmd.Parameters.AddWithValue("@pi_moamalati", (0))
                cmd.Parameters.AddWithValue("@pi_tamalok", (0))
                cmd.Parameters.AddWithValue("@pi_ejrayi", (0))
                cmd.Parameters.AddWithValue("@pi_jadid", (0))
                cmd.Parameters.AddWithValue("@pi_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@pi_mostamer", (0))

                ' The ms_ details are cleared as well, because a first-stage save resets every
                ' later stage.
                cmd.Parameters.AddWithValue("@ms_salshoro", (0))
                cmd.Parameters.AddWithValue("@ms_salpayan", (0))
                cmd.Parameters.AddWithValue("@ms_modateejra", (0))
                cmd.Parameters.AddWithValue("@ms_olaviat", (0))
                cmd.Parameters.AddWithValue("@ms_address", (""))
                cmd.Parameters.AddWithValue("@ms_karfarma", (""))
                cmd.Parameters.AddWithValue("@ms_paymani", (0))
                cmd.Parameters.AddWithValue("@ms_amani", (0))
                cmd.Parameters.AddWithValue("@ms_garardadi", (0))
                cmd.Parameters.AddWithValue("@ms_sayer", (0))
                cmd.Parameters.AddWithValue("@ms_moamalati", (0))
                cmd.Parameters.AddWithValue("@ms_tamalok", (0))
                cmd.Parameters.AddWithValue("@ms_ejrayi", (0))
                cmd.Parameters.AddWithValue("@ms_jadid", (0))
                cmd.Parameters.AddWithValue("@ms_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@ms_mostamer", (0))


                ' The mt_ details are cleared too, following the same rule.
                cmd.Parameters.AddWithValue("@mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@mt_address", (""))
                cmd.Parameters.AddWithValue("@mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@mt_paymani", (0))
                cmd.Parameters.AddWithValue("@mt_amani", (0))
                cmd.Parameters.AddWithValue("@mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@mt_sayer", (0))
                cmd.Parameters.AddWithValue("@mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@mt_jadid", (0))
                cmd.Parameters.AddWithValue("@mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@mt_mostamer", (0))

                ' This stage's own flag is 1 only when flag_mariya is True and 0 otherwise. With
                ' flag_mariya still False from the start of the method, 0 is sent.
                If flag_mariya Then
                    cmd.Parameters.AddWithValue("@pi_sabt", (1))
                Else
                    cmd.Parameters.AddWithValue("@pi_sabt", (0))
                End If
                ' The three later flags are set to 0, so a first-stage save leaves every later
                ' stage unmarked. Across the four blocks, each stage writes 1 for the stages
                ' before it and 0 for those after, in the order pi_, ms_, p_mt_, mt_. Its own flag
                ' follows flag_mariya.
                cmd.Parameters.AddWithValue("@ms_sabt", 0)
                cmd.Parameters.AddWithValue("@mt_sabt", 0)
                cmd.Parameters.AddWithValue("@p_mt_sabt", 0)
                ' The p_mt_ details are cleared last, which completes the reset of all four
                ' stages' detail columns for this save.
                cmd.Parameters.AddWithValue("@p_mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@p_mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@p_mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@p_mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@p_mt_address", (""))
                cmd.Parameters.AddWithValue("@p_mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@p_mt_paymani", (0))
                cmd.Parameters.AddWithValue("@p_mt_amani", (0))
                cmd.Parameters.AddWithValue("@p_mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@p_mt_sayer", (0))
                cmd.Parameters.AddWithValue("@p_mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@p_mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@p_mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@p_mt_jadid", (0))
                cmd.Parameters.AddWithValue("@p_mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@p_mt_mostamer", (0))

            End If
            ' Second stage. The pi_ detail columns are left as they are, and ms_, mt_ and p_mt_
            ' are reset. The four If blocks are not chained with ElseIf, but noe_filde can equal
            ' at most one of the four distinct prefixes, so at most one block runs.
            If noe_filde = "ms_" Then
                ' This reads the same dt_flag result as the first-stage block, so insert or update
                ' is decided by the same existence check.
                If dt_flag.Rows.Count < 1 Then

                    ' The column list leaves out the pi_ detail columns but keeps pi_sabt. A row
                    ' created at this stage is therefore already marked as past the first stage,
                    ' with its pi_ details left to whatever the table supplies.
                    cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt ,p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi,  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,@ms_salshoro,@ms_salpayan,@ms_modateejra,@ms_olaviat,@ms_address,@ms_karfarma,@ms_paymani,@ms_amani,@ms_garardadi,@ms_sayer,@ms_moamalati,@ms_tamalok,@ms_ejrayi,@ms_jadid,@ms_nimasakhte,@ms_mostamer,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"
                    cmd.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The WHERE is the same as in the first-stage update. The SET list starts at
                    ' ms_, so existing pi_ detail values survive a second-stage save.
                    cmd.CommandText = " update budje_pishnahadi_hazineomrani set ms_salshoro=@ms_salshoro, ms_salpayan=@ms_salpayan, ms_modateejra=@ms_modateejra, ms_olaviat=@ms_olaviat, ms_address=@ms_address, ms_karfarma=@ms_karfarma, ms_paymani=@ms_paymani, ms_amani=@ms_amani, ms_garardadi=@ms_garardadi, ms_sayer=@ms_sayer, ms_moamalati=@ms_moamalati, ms_tamalok=@ms_tamalok, ms_ejrayi=@ms_ejrayi, ms_jadid=@ms_jadid, ms_nimasakhte=@ms_nimasakhte, ms_mostamer=@ms_mostamer, mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt, p_mt_sabt=@p_mt_sabt, p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra, p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi, p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi, p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer where   salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd.CommandType = CommandType.Text
                End If

                ' The ms_ details are reset to 0, with empty strings for the two text columns, on
                ' both insert and update.
                cmd.Parameters.AddWithValue("@ms_salshoro", (0))
                cmd.Parameters.AddWithValue("@ms_salpayan", (0))
                cmd.Parameters.AddWithValue("@ms_modateejra", (0))
                cmd.Parameters.AddWithValue("@ms_olaviat", (0))
                cmd.Parameters.AddWithValue("@ms_address", (""))
                cmd.Parameters.AddWithValue("@ms_karfarma", (""))
                cmd.Parameters.AddWithValue("@ms_paymani", (0))
                cmd.Parameters.AddWithValue("@ms_amani", (0))
                cmd.Parameters.AddWithValue("@ms_garardadi", (0))
                cmd.Parameters.AddWithValue("@ms_sayer", (0))
                cmd.Parameters.AddWithValue("@ms_moamalati", (0))
                cmd.Parameters.AddWithValue("@ms_tamalok", (0))
                cmd.Parameters.AddWithValue("@ms_ejrayi", (0))
                cmd.Parameters.AddWithValue("@ms_jadid", (0))
                cmd.Parameters.AddWithValue("@ms_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@ms_mostamer", (0))


                ' The mt_ details are reset as well, because they come after ms_ in the flag
                ' order.
                cmd.Parameters.AddWithValue("@mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@mt_address", (""))
                cmd.Parameters.AddWithValue("@mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@mt_paymani", (0))
                cmd.Parameters.AddWithValue("@mt_amani", (0))
                cmd.Parameters.AddWithValue("@mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@mt_sayer", (0))
                cmd.Parameters.AddWithValue("@mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@mt_jadid", (0))
                cmd.Parameters.AddWithValue("@mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@mt_mostamer", (0))

                ' pi_sabt is forced to 1, so saving at this stage marks the first stage as done
                ' whatever it held before.
                cmd.Parameters.AddWithValue("@pi_sabt", 1)
                ' The stage's own flag, ms_sabt, follows flag_mariya. It is 0 as the method
                ' stands.
                If flag_mariya Then
                    cmd.Parameters.AddWithValue("@ms_sabt", (1))
                Else
                    cmd.Parameters.AddWithValue("@ms_sabt", (0))
                End If

                ' mt_sabt and p_mt_sabt go to 0, so a second-stage save clears the marks of both
                ' later stages.
                cmd.Parameters.AddWithValue("@mt_sabt", 0)
                cmd.Parameters.AddWithValue("@p_mt_sabt", 0)
                ' The p_mt_ details are cleared in the same way as ms_ and mt_ above.
                cmd.Parameters.AddWithValue("@p_mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@p_mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@p_mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@p_mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@p_mt_address", (""))
                cmd.Parameters.AddWithValue("@p_mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@p_mt_paymani", (0))
                cmd.Parameters.AddWithValue("@p_mt_amani", (0))
                cmd.Parameters.AddWithValue("@p_mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@p_mt_sayer", (0))
                cmd.Parameters.AddWithValue("@p_mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@p_mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@p_mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@p_mt_jadid", (0))
                cmd.Parameters.AddWithValue("@p_mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@p_mt_mostamer", (0))

            End If
            ' Third stage in the flag order. The pi_ and ms_ detail columns are kept, and mt_ and
            ' p_mt_ are reset.
            If noe_filde = "p_mt_" Then
                If dt_flag.Rows.Count < 1 Then

                    ' A new row lists only the mt_ and p_mt_ detail columns plus all four flags,
                    ' so nothing is written for pi_ or ms_ details.
                    cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt  ,p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi,  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt  ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"
                    cmd.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The SET list covers the mt_ and p_mt_ details and all four flags. The WHERE
                    ' uses the same keys as the other updates.
                    cmd.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt,p_mt_sabt=@p_mt_sabt, p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra, p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi, p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi, p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer where   salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd.CommandType = CommandType.Text
                End If

                ' The mt_ details are reset here even though p_mt_ is the stage being saved,
                ' because mt_ comes after it in the flag order.
                cmd.Parameters.AddWithValue("@mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@mt_address", (""))
                cmd.Parameters.AddWithValue("@mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@mt_paymani", (0))
                cmd.Parameters.AddWithValue("@mt_amani", (0))
                cmd.Parameters.AddWithValue("@mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@mt_sayer", (0))
                cmd.Parameters.AddWithValue("@mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@mt_jadid", (0))
                cmd.Parameters.AddWithValue("@mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@mt_mostamer", (0))

                ' pi_sabt and ms_sabt are written as 1 and mt_sabt as 0. This places p_mt_ third
                ' and mt_ fourth in the order the flags follow.
                cmd.Parameters.AddWithValue("@pi_sabt", 1)
                cmd.Parameters.AddWithValue("@ms_sabt", 1)
                cmd.Parameters.AddWithValue("@mt_sabt", 0)
                ' The stage's own flag, p_mt_sabt, follows flag_mariya.
                If flag_mariya Then
                    cmd.Parameters.AddWithValue("@p_mt_sabt", (1))
                Else
                    cmd.Parameters.AddWithValue("@p_mt_sabt", 0)
                End If

                ' The p_mt_ details are reset to 0, with empty strings for the two text columns.
                cmd.Parameters.AddWithValue("@p_mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@p_mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@p_mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@p_mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@p_mt_address", (""))
                cmd.Parameters.AddWithValue("@p_mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@p_mt_paymani", (0))
                cmd.Parameters.AddWithValue("@p_mt_amani", (0))
                cmd.Parameters.AddWithValue("@p_mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@p_mt_sayer", (0))
                cmd.Parameters.AddWithValue("@p_mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@p_mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@p_mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@p_mt_jadid", (0))
                cmd.Parameters.AddWithValue("@p_mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@p_mt_mostamer", (0))

            End If
            ' Last stage. Only the mt_ detail columns and the four flags are written. The p_mt_
            ' detail columns are neither in the insert list nor in the update SET list, so values
            ' written at an earlier stage stay.
            If noe_filde = "mt_" Then
                If dt_flag.Rows.Count < 1 Then

                    ' A new row gets only the mt_ details and the four flags. All other stage
                    ' columns are left out of the list.
                    cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt)"
                    cmd.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The SET list holds the mt_ details and the four flags, with the same key
                    ' WHERE as the other updates.
                    cmd.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt,p_mt_sabt=@p_mt_sabt where   salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd.CommandType = CommandType.Text
                End If

                ' The mt_ details are reset to 0, with empty strings for the two text columns, as
                ' in the other stages.
                cmd.Parameters.AddWithValue("@mt_salshoro", (0))
                cmd.Parameters.AddWithValue("@mt_salpayan", (0))
                cmd.Parameters.AddWithValue("@mt_modateejra", (0))
                cmd.Parameters.AddWithValue("@mt_olaviat", (0))
                cmd.Parameters.AddWithValue("@mt_address", (""))
                cmd.Parameters.AddWithValue("@mt_karfarma", (""))
                cmd.Parameters.AddWithValue("@mt_paymani", (0))
                cmd.Parameters.AddWithValue("@mt_amani", (0))
                cmd.Parameters.AddWithValue("@mt_garardadi", (0))
                cmd.Parameters.AddWithValue("@mt_sayer", (0))
                cmd.Parameters.AddWithValue("@mt_moamalati", (0))
                cmd.Parameters.AddWithValue("@mt_tamalok", (0))
                cmd.Parameters.AddWithValue("@mt_ejrayi", (0))
                cmd.Parameters.AddWithValue("@mt_jadid", (0))
                cmd.Parameters.AddWithValue("@mt_nimasakhte", (0))
                cmd.Parameters.AddWithValue("@mt_mostamer", (0))
                ' @flag is not named in either statement text. SQL Server accepts a parameter that
                ' the text does not refer to.
                cmd.Parameters.AddWithValue("@flag", (0))
                ' pi_sabt, ms_sabt and p_mt_sabt are all written as 1, so this is the one block
                ' that marks every other stage as done. Its own mt_sabt follows flag_mariya.
                cmd.Parameters.AddWithValue("@pi_sabt", 1)
                cmd.Parameters.AddWithValue("@ms_sabt", 1)
                If flag_mariya Then
                    cmd.Parameters.AddWithValue("@mt_sabt", (1))
                Else
                    cmd.Parameters.AddWithValue("@mt_sabt", (0))
                End If
                cmd.Parameters.AddWithValue("@p_mt_sabt", 1)
            End If

            ' Runs whichever statement the matching block built. If noe_filde matched none of the
            ' four prefixes, CommandText is still empty and SqlCommand throws
            ' InvalidOperationException. The outer Catch swallows it, so neither table is written.
            cmd.ExecuteNonQuery()

            '----------------------------------------------------------budje_pishnahadi_hazineomrani_manabetamin()----------------------------------------------------------------------
            dt_flag = objDbfunctions.FunQry("select code_g  from budje_pishnahadi_hazineomrani_manabetamin where code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "'  and  code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "'   and  code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "' and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "'     and   code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            ' Set on every call, so the label depends only on set_narmafzar.NoeMali at the moment
            ' of saving.
            noe_daramad = ""
            ' NoeMali equal to 3 selects the first label and any other value the second. The
            ' chosen text is stored in the *_manbae_tamin columns and is also part of the update
            ' filter below.
            If set_narmafzar.NoeMali = 3 Then
                noe_daramad = "درآمدهاي دهياري"
            Else
                noe_daramad = "درآمدهاي شهرداري"
            End If

            ' cmd2 starts with an empty parameter list. The second existence check has already
            ' replaced dt_flag, so this table's insert-or-update choice does not depend on the
            ' first table.
            cmd2 = New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            ' First stage on this table. The label and the same amount are written for all four
            ' stages.
            If noe_filde = "pi_" Then
                If dt_flag.Rows.Count < 1 Then
                    ' A new row gets the label and the entered amount in every stage's pair of
                    ' columns. The keys are bound the same way as in the first table's insert.
                    cmd2.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @pi_manbae_tamin, @pi_etabar_pishnahadi, @ms_manbae_tamin, @ms_etabar_pishnahadi, @mt_manbae_tamin, @mt_etabar_pishnahadi, @p_mt_manbae_tamin,@p_mt_etabar_pishnahadi)"
                    cmd2.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd2.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd2.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd2.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd2.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd2.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The WHERE adds a stage filter built from noe_filde; for "pi_" it becomes
                    ' pi_manbae_tamin=N'label'. A row found by the existence check but holding
                    ' another label there matches neither statement: the update changes no rows
                    ' and no insert runs. The N prefix sends the literal as Unicode so its
                    ' Arabic-script letters are kept. The filter uses the label without the yeh
                    ' replacement applied to stored values below.
                    cmd2.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set pi_manbae_tamin=@pi_manbae_tamin,pi_etabar_pishnahadi=@pi_etabar_pishnahadi,ms_manbae_tamin=@ms_manbae_tamin,ms_etabar_pishnahadi=@ms_etabar_pishnahadi,mt_manbae_tamin=@mt_manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi, p_mt_manbae_tamin=@p_mt_manbae_tamin, p_mt_etabar_pishnahadi=@p_mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=N'" & Trim(noe_daramad) & "' and  salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd2.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd2.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd2.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd2.CommandType = CommandType.Text
                End If
                ' Each Persian yeh (U+06CC) in the label is replaced with the Arabic yeh (U+064A)
                ' before it is stored, so stored labels use one form of that letter.
                cmd2.Parameters.AddWithValue("@pi_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                ' The amount comes from the grid's current cell, not a fixed column. Commas are
                ' stripped before Val, so "1,250,000" gives 1250000; without the Replace, Val
                ' would stop at the first comma and give 1. Empty text gives 0, and a cell whose
                ' Value is Nothing throws on ToString, which ends the save through the outer
                ' Catch.
                cmd2.Parameters.AddWithValue("@pi_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                ' The same label and amount are copied into every stage after pi_, so later stages
                ' start from the first-stage figure.
                cmd2.Parameters.AddWithValue("@ms_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@ms_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                cmd2.Parameters.AddWithValue("@mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                cmd2.Parameters.AddWithValue("@p_mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                ' This block wraps its execute in its own empty Try. In the other blocks a failure
                ' reaches the outer Catch instead. Since the execute is the last step either way,
                ' the method ends without writing this table and without a message.
                Try
                    cmd2.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            End If
            ' Second stage on this table. The label and amount are written for ms_, mt_ and p_mt_,
            ' and the pi_ columns are left as they are.
            If noe_filde = "ms_" Then
                If dt_flag.Rows.Count < 1 Then

                    ' A new row leaves out the pi_ pair, so only the ms_ stage and the two after
                    ' it receive values.
                    cmd2.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,  ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @ms_manbae_tamin, @ms_etabar_pishnahadi, @mt_manbae_tamin, @mt_etabar_pishnahadi, @p_mt_manbae_tamin, @p_mt_etabar_pishnahadi)"
                    cmd2.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd2.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd2.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd2.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd2.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd2.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The stage filter here reads ms_manbae_tamin=N'label'. A row carrying another
                    ' label in that column is not updated.
                    cmd2.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set ms_manbae_tamin=@ms_manbae_tamin,ms_etabar_pishnahadi=@ms_etabar_pishnahadi,mt_manbae_tamin=@mt_manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi, p_mt_manbae_tamin=@p_mt_manbae_tamin, p_mt_etabar_pishnahadi=@p_mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=N'" & Trim(noe_daramad) & "' and  salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd2.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd2.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd2.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd2.CommandType = CommandType.Text
                End If
                ' The values are the same as in the first-stage block, limited to the three stages
                ' from ms_ on.
                cmd2.Parameters.AddWithValue("@ms_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@ms_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                cmd2.Parameters.AddWithValue("@mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                cmd2.Parameters.AddWithValue("@p_mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                ' Any failure here returns through the outer Catch, after the first table's write
                ' has already run.
                cmd2.ExecuteNonQuery()
            End If
            ' p_mt_ stage on this table. Here the mt_ pair is filled as well, while the first
            ' table's flags put p_mt_ before mt_.
            If noe_filde = "p_mt_" Then
                If dt_flag.Rows.Count < 1 Then

                    ' A new row gets the mt_ and p_mt_ pairs only. The pi_ and ms_ columns are
                    ' left out.
                    cmd2.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mt_manbae_tamin, @mt_etabar_pishnahadi, @p_mt_manbae_tamin, @p_mt_etabar_pishnahadi)"
                    cmd2.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd2.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd2.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd2.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd2.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd2.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The filter reads p_mt_manbae_tamin=N'label', so only a row whose p_mt_ label
                    ' already matches is changed.
                    cmd2.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin=@mt_manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi, p_mt_manbae_tamin=@p_mt_manbae_tamin, p_mt_etabar_pishnahadi=@p_mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=N'" & Trim(noe_daramad) & "' and  salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd2.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd2.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd2.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd2.CommandType = CommandType.Text
                End If
                ' The same amount fills both the mt_ and p_mt_ columns.
                cmd2.Parameters.AddWithValue("@mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))
                cmd2.Parameters.AddWithValue("@p_mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@p_mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))

                cmd2.ExecuteNonQuery()
            End If
            ' mt_ stage on this table. Only the mt_ label and amount are written.
            If noe_filde = "mt_" Then
                If dt_flag.Rows.Count < 1 Then

                    ' A new row carries only the keys and the mt_ pair.
                    cmd2.CommandText = "insert into budje_pishnahadi_hazineomrani_manabetamin( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,  mt_manbae_tamin, mt_etabar_pishnahadi)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mt_manbae_tamin, @mt_etabar_pishnahadi)"
                    cmd2.Parameters.AddWithValue("@salmali", (Trim(set_data.id_salmali)))
                    cmd2.Parameters.AddWithValue("@code_g", (Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_k", (Val(DataGridView1.CurrentRow.Cells(5).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_m", (Val(DataGridView1.CurrentRow.Cells(6).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t", (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_t2", (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())))
                    cmd2.Parameters.AddWithValue("@code_a", (set_data.code_a))
                    cmd2.Parameters.AddWithValue("@code_sh", (set_data.code_sh))
                    cmd2.Parameters.AddWithValue("@code_b", (set_data.code_b))
                    cmd2.Parameters.AddWithValue("@code_da", (set_data.code_da))
                    cmd2.Parameters.AddWithValue("@code_dy", (set_data.code_dy))
                Else
                    ' The filter reads mt_manbae_tamin=N'label'. Other stages' values in the
                    ' matched row are not touched.
                    cmd2.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set mt_manbae_tamin=@mt_manbae_tamin,mt_etabar_pishnahadi=@mt_etabar_pishnahadi where " & noe_filde & "manbae_tamin=N'" & Trim(noe_daramad) & "' and  salmali=" & Trim(set_data.id_salmali) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "'  and code_t='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'"
                    cmd2.Parameters.AddWithValue("@code_a", set_data.code_a & "")
                    cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
                    cmd2.Parameters.AddWithValue("@code_b", set_data.code_b & "")
                    cmd2.Parameters.AddWithValue("@code_da", set_data.code_da & "")
                    cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
                    cmd2.CommandType = CommandType.Text
                End If
                ' The label gets the yeh replacement and the amount gets comma stripping plus Val,
                ' as in every other block.
                cmd2.Parameters.AddWithValue("@mt_manbae_tamin", (Trim(Replace(noe_daramad, "ی", "ي"))))
                cmd2.Parameters.AddWithValue("@mt_etabar_pishnahadi", Val(Replace(DataGridView1.CurrentCell.Value.ToString(), ",", "")))

                ' The last statement of the method. A failure here leaves the first table's change
                ' in place and returns through the outer Catch.
                cmd2.ExecuteNonQuery()
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
