' Saves one row of a budget table for a single stage of entry, picked by the prefix held in
' noe_filde, and every stage reads the same form controls. sabt_asli first looks for rows matching
' an eleven-column key built from set_data and the code_g, code_k, code_m, code_t and code_t2
' values. It then builds an INSERT when none exists, or an UPDATE of the matching rows when one
' does. The prefix decides which column groups are written: the current stage's group and every
' later one are filled with identical control values, while earlier groups are not written. The
' four *_sabt flag columns treat the stages in the order pi_, ms_, p_mt_, mt_: earlier flags are
' forced to 1, the current one follows noe_sabt, and later ones are reset to 0, while Option
' Compare Text makes the string tests on noe_filde case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' noe_sabt sets the *_sabt flag of the stage named by noe_filde to 1 when True and 0 when
    ''' False; the other flags are fixed by the branch that runs. There is no Try block, so a
    ''' failing lookup or write reaches the caller as an exception and the method reports no row
    ''' count.
    ''' </summary>
    Sub sabt_asli(ByVal noe_sabt As Boolean)
        ' Receives the rows returned by the existence check; only its row count is used, to choose
        ' between INSERT and UPDATE.
        Dim dtcheck As New DataTable
        ' One command object serves whichever branch runs: that branch sets its text and
        ' parameters, and the single ExecuteNonQuery at the end runs it.
        Dim cmd As New SqlCommand()
        ' The same connection serves both the lookup and the write. SqlDataAdapter.Fill opens and
        ' closes a closed connection by itself, but ExecuteNonQuery does not, so the write needs
        ' setcon to return a connection that is already open.
        cmd.Connection = ClsFunction.setcon()
        ' The key has eleven columns: salmali, code_a, code_sh, code_b, code_da and code_dy from
        ' set_data, plus code_g, code_k, code_m, code_t and code_t2. Every UPDATE below uses this
        ' same WHERE clause, so the rows counted here are the rows it changes, and if several rows
        ' share a key, all of them are updated.
        Dim cmdcheck As New SqlCommand("select salmali from  budje_pishnahadi_hazineomrani  where salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2", cmd.Connection)
        ' Only the salmali value is trimmed, and the ten code values are passed unchanged, so
        ' spaces inside them take part in the match. Every branch trims salmali the same way, so
        ' the key that is written equals the key that was checked.
        cmdcheck.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
        cmdcheck.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmdcheck.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmdcheck.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmdcheck.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmdcheck.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' These five values are read without the set_data qualifier, unlike the other key parts.
        ' Every branch reads them the same way, so they must already hold the current row's codes
        ' when sabt_asli is called.
        cmdcheck.Parameters.AddWithValue("@code_g", code_g)
        cmdcheck.Parameters.AddWithValue("@code_k", code_k)
        cmdcheck.Parameters.AddWithValue("@code_m", code_m)
        cmdcheck.Parameters.AddWithValue("@code_t", code_t)
        cmdcheck.Parameters.AddWithValue("@code_t2", code_t2)
        Dim dacheck As New SqlDataAdapter(cmdcheck)
        ' Fill runs the SELECT at once, before noe_filde is examined, so the lookup happens even
        ' when no branch later matches.
        dacheck.Fill(dtcheck)
        ' First stage: writes the pi_ group and copies the same values into the ms_, mt_ and p_mt_
        ' groups, so each later stage starts from these entries. Because of Option Compare Text, a
        ' value such as PI_ also takes this branch.
        If noe_filde = "pi_" Then
            ' Zero rows means there is no record yet for this key, so an INSERT is built; one or
            ' more rows lead to an UPDATE.
            If dtcheck.Rows.Count < 1 Then
                ' This INSERT lists the key, all four value groups and all four flags, so a row
                ' created at the first stage has every column supplied.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani, pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt ,p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi,  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @pi_salshoro, @pi_salpayan, @pi_modateejra, @pi_olaviat, @pi_address, @pi_karfarma, @pi_paymani,@pi_amani, @pi_garardadi,@pi_sayer,@pi_moamalati,@pi_tamalok,@pi_ejrayi,@pi_jadid,@pi_nimasakhte,@pi_mostamer,@ms_salshoro,@ms_salpayan,@ms_modateejra,@ms_olaviat,@ms_address,@ms_karfarma,@ms_paymani,@ms_amani,@ms_garardadi,@ms_sayer,@ms_moamalati,@ms_tamalok,@ms_ejrayi,@ms_jadid,@ms_nimasakhte,@ms_mostamer,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"
                ' Key parameters are added inside the INSERT or UPDATE branch and value parameters
                ' after it, so each name is added exactly once per call. SqlClient binds
                ' parameters by name, so the order of the AddWithValue calls need not follow the
                ' column order in the SQL.
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' This UPDATE rewrites every pi_, ms_, mt_ and p_mt_ column and all four flags, so
                ' values that later stages saved for this key are replaced by the current form
                ' contents.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani set pi_salshoro=@pi_salshoro, pi_salpayan=@pi_salpayan, pi_modateejra=@pi_modateejra, pi_olaviat=@pi_olaviat, pi_address=@pi_address, pi_karfarma=@pi_karfarma, pi_paymani=@pi_paymani, pi_amani=@pi_amani, pi_garardadi=@pi_garardadi, pi_sayer=@pi_sayer, pi_moamalati=@pi_moamalati, pi_tamalok=@pi_tamalok, pi_ejrayi=@pi_ejrayi, pi_jadid=@pi_jadid, pi_nimasakhte=@pi_nimasakhte, pi_mostamer=@pi_mostamer, ms_salshoro=@ms_salshoro, ms_salpayan=@ms_salpayan, ms_modateejra=@ms_modateejra, ms_olaviat=@ms_olaviat, ms_address=@ms_address, ms_karfarma=@ms_karfarma, ms_paymani=@ms_paymani, ms_amani=@ms_amani, ms_garardadi=@ms_garardadi, ms_sayer=@ms_sayer, ms_moamalati=@ms_moamalati, ms_tamalok=@ms_tamalok, ms_ejrayi=@ms_ejrayi, ms_jadid=@ms_jadid, ms_nimasakhte=@ms_nimasakhte, ms_mostamer=@ms_mostamer, mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt,p_mt_sabt=@p_mt_sabt, mt_sabt=@mt_sabt, p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra, p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi, p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi, p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' Text is already the default CommandType, so the INSERT branches, which leave it
                ' unset, run the same way.
                cmd.CommandType = CommandType.Text
            End If
            ' Val reads the leading number of the text and returns a Double: "1402" gives 1402,
            ' "12ab" gives 12, and an empty box gives 0. A non-numeric entry is therefore stored
            ' as 0 rather than raising an error.
            cmd.Parameters.AddWithValue("@pi_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@pi_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@pi_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@pi_olaviat", Val(t7.Text))
            ' The two free-text fields are trimmed before storage; an empty box is stored as an
            ' empty string, not as NULL.
            cmd.Parameters.AddWithValue("@pi_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@pi_karfarma", Trim(t9.Text))
            ' Checkbox states go in as Boolean values, which SqlClient sends as bit. c1 to c7 map
            ' in order to paymani, amani, garardadi, sayer, moamalati, tamalok and ejrayi.
            cmd.Parameters.AddWithValue("@pi_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@pi_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@pi_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@pi_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@pi_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@pi_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@pi_ejrayi", c7.Checked)
            ' The states of r1, r2 and r3 are stored as three separate Boolean columns, jadid,
            ' nimasakhte and mostamer; nothing here checks that only one of them is True.
            cmd.Parameters.AddWithValue("@pi_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@pi_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@pi_mostamer", r3.Checked)

            ' The ms_ group receives exactly the same control values as the pi_ group, seeding the
            ' next stage with this stage's entries.
            cmd.Parameters.AddWithValue("@ms_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@ms_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@ms_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@ms_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@ms_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@ms_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@ms_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@ms_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@ms_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@ms_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@ms_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@ms_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@ms_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@ms_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@ms_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@ms_mostamer", r3.Checked)
            ' The mt_ group gets the same values again, through the same t4 to t9, c1 to c7 and r1
            ' to r3 mapping.
            cmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)
            ' Only the current stage's flag follows noe_sabt. For example, sabt_asli(True) with
            ' noe_filde = "pi_" stores pi_sabt = 1, ms_sabt = 0, mt_sabt = 0 and p_mt_sabt = 0.
            If noe_sabt = True Then
                cmd.Parameters.AddWithValue("@pi_sabt", 1)
            Else
                cmd.Parameters.AddWithValue("@pi_sabt", 0)
            End If
            ' The later stages are reset to 0, so saving the first stage again clears any flags
            ' that later stages had set on an existing row.
            cmd.Parameters.AddWithValue("@ms_sabt", 0)

            cmd.Parameters.AddWithValue("@mt_sabt", 0)
            cmd.Parameters.AddWithValue("@p_mt_sabt", 0)
            ' The p_mt_ group also takes the form values, which completes the copy into all four
            ' groups.
            cmd.Parameters.AddWithValue("@p_mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@p_mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@p_mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@p_mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@p_mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@p_mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@p_mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@p_mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@p_mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@p_mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@p_mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@p_mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@p_mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@p_mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@p_mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@p_mt_mostamer", r3.Checked)

        End If

        ' Second stage: writes the ms_ group and copies it into mt_ and p_mt_. The pi_ value
        ' columns are left untouched on UPDATE and left out on INSERT. The four prefix tests are
        ' separate If blocks rather than ElseIf, but at most one can match because the prefixes
        ' differ.
        If noe_filde = "ms_" Then
            If dtcheck.Rows.Count < 1 Then
                ' This INSERT omits the pi_ value columns but still sets pi_sabt, so a new row
                ' created at this stage already marks the first stage as done.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt ,p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi,  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,@ms_salshoro,@ms_salpayan,@ms_modateejra,@ms_olaviat,@ms_address,@ms_karfarma,@ms_paymani,@ms_amani,@ms_garardadi,@ms_sayer,@ms_moamalati,@ms_tamalok,@ms_ejrayi,@ms_jadid,@ms_nimasakhte,@ms_mostamer,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' Unlike the first-stage UPDATE, this one does not touch the pi_ values, so
                ' earlier first-stage entries survive; the flags and the mt_ and p_mt_ groups are
                ' still overwritten.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani set ms_salshoro=@ms_salshoro, ms_salpayan=@ms_salpayan, ms_modateejra=@ms_modateejra, ms_olaviat=@ms_olaviat, ms_address=@ms_address, ms_karfarma=@ms_karfarma, ms_paymani=@ms_paymani, ms_amani=@ms_amani, ms_garardadi=@ms_garardadi, ms_sayer=@ms_sayer, ms_moamalati=@ms_moamalati, ms_tamalok=@ms_tamalok, ms_ejrayi=@ms_ejrayi, ms_jadid=@ms_jadid, ms_nimasakhte=@ms_nimasakhte, ms_mostamer=@ms_mostamer, mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt, p_mt_sabt=@p_mt_sabt, p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra, p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi, p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi, p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.CommandType = CommandType.Text
            End If
            ' Same control-to-column mapping as the first stage, under the ms_ prefix.
            cmd.Parameters.AddWithValue("@ms_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@ms_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@ms_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@ms_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@ms_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@ms_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@ms_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@ms_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@ms_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@ms_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@ms_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@ms_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@ms_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@ms_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@ms_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@ms_mostamer", r3.Checked)

            ' The mt_ group is seeded from the same controls, carrying this stage's entries
            ' forward.
            cmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)

            ' The first stage is marked done whatever noe_sabt is.
            cmd.Parameters.AddWithValue("@pi_sabt", 1)
            ' With sabt_asli(False) the flags become pi_sabt = 1, ms_sabt = 0, mt_sabt = 0 and
            ' p_mt_sabt = 0; with True, ms_sabt becomes 1 instead.
            If noe_sabt = True Then
                cmd.Parameters.AddWithValue("@ms_sabt", 1)
            Else
                cmd.Parameters.AddWithValue("@ms_sabt", 0)
            End If

            ' Both stages that follow in the flag order are reset to 0.
            cmd.Parameters.AddWithValue("@mt_sabt", 0)
            cmd.Parameters.AddWithValue("@p_mt_sabt", 0)
            ' The p_mt_ values are seeded from the form, so the p_mt_ stage opens with this
            ' stage's figures.
            cmd.Parameters.AddWithValue("@p_mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@p_mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@p_mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@p_mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@p_mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@p_mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@p_mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@p_mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@p_mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@p_mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@p_mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@p_mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@p_mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@p_mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@p_mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@p_mt_mostamer", r3.Checked)

        End If

        ' The p_mt_ stage writes the mt_ and p_mt_ groups from the form and leaves the pi_ and ms_
        ' values alone. The flags it sets treat mt_ as the stage after it, even though the mt_
        ' group is also written here.
        If noe_filde = "p_mt_" Then
            If dtcheck.Rows.Count < 1 Then
                ' A new row created here gets only the key, the mt_ and p_mt_ groups, and the four
                ' flags.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt  ,p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi,  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt  ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address, @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi, @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' This UPDATE changes the mt_ and p_mt_ groups and all flags; the pi_ and ms_
                ' value columns keep what the earlier stages stored.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt,p_mt_sabt=@p_mt_sabt, p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra, p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi, p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi, p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.CommandType = CommandType.Text
            End If
            ' The mt_ group receives the same values as p_mt_, so the final stage starts from this
            ' stage's entries.
            cmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)
            ' Both earlier flags are forced to 1 and mt_sabt to 0, whatever the row held before.
            cmd.Parameters.AddWithValue("@pi_sabt", 1)
            cmd.Parameters.AddWithValue("@ms_sabt", 1)
            cmd.Parameters.AddWithValue("@mt_sabt", 0)
            ' Example: sabt_asli(True) with noe_filde = "p_mt_" stores pi_sabt = 1, ms_sabt = 1,
            ' mt_sabt = 0 and p_mt_sabt = 1.
            If noe_sabt = True Then
                cmd.Parameters.AddWithValue("@p_mt_sabt", 1)
            Else
                cmd.Parameters.AddWithValue("@p_mt_sabt", 0)
            End If
            ' The p_mt_ group is this stage's own data; it is filled from the same controls in the
            ' same order as every other group.
            cmd.Parameters.AddWithValue("@p_mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@p_mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@p_mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@p_mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@p_mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@p_mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@p_mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@p_mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@p_mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@p_mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@p_mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@p_mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@p_mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@p_mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@p_mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@p_mt_mostamer", r3.Checked)

        End If

        ' Last stage: writes only the mt_ group and the four flags, because no stage follows whose
        ' group would need seeding.
        If noe_filde = "mt_" Then
            If dtcheck.Rows.Count < 1 Then
                ' This INSERT has no p_mt_ value columns. A row first created at this stage
                ' therefore gets p_mt_sabt = 1, while its p_mt_ values are whatever the table
                ' supplies for omitted columns.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, pi_sabt, ms_sabt, mt_sabt,p_mt_sabt) values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer,@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt)"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' Only the mt_ values and the four flags change; any pi_, ms_ and p_mt_ values
                ' already on the row are kept.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra, mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani, mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi, mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer, pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt,p_mt_sabt=@p_mt_sabt where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.CommandType = CommandType.Text
            End If
            ' Same mapping of t4 to t9, c1 to c7 and r1 to r3 as in the other branches.
            cmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            cmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            cmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            cmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            cmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            cmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            cmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            cmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            cmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            cmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            cmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            cmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            cmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            cmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            cmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            cmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)
            cmd.Parameters.AddWithValue("@flag", 0)
            ' All three other flags are set to 1 here, including p_mt_sabt, which this branch
            ' treats as the stage before mt_.
            cmd.Parameters.AddWithValue("@pi_sabt", 1)
            cmd.Parameters.AddWithValue("@ms_sabt", 1)
            ' Example: sabt_asli(False) with noe_filde = "mt_" stores pi_sabt = 1, ms_sabt = 1,
            ' mt_sabt = 0 and p_mt_sabt = 1.
            If noe_sabt = True Then
                cmd.Parameters.AddWithValue("@mt_sabt", 1)
            Else
                cmd.Parameters.AddWithValue("@mt_sabt", 0)
            End If
            cmd.Parameters.AddWithValue("@p_mt_sabt", 1)
        End If

        ' Runs whichever statement the matching branch prepared, and the returned row count is
        ' discarded. If noe_filde matched none of the four prefixes, CommandText was never set, so
        ' ExecuteNonQuery throws InvalidOperationException and nothing is written.
        cmd.ExecuteNonQuery()
    End Sub

End Class
