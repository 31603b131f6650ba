' Saves the values on this form into the table budje_pishnahadi_hazineomrani. The row is keyed by
' set_data.id_salmali, five codes taken from set_data and five code fields held on the form.
' sabt_asli first looks the key up and then builds a single command: an insert when no row
' matches, or an update of every matching row. The form field noe_filde picks one of four column
' prefixes, pi_, ms_, p_mt_ and mt_, and these act as stages. Each stage copies the same text
' boxes, check boxes and radio buttons into its own group and the later groups, sets its own
' *_sabt flag from noe_sabt, and fixes the other flags. Before calling, the caller must set
' noe_filde, the code fields and set_data, and the connection from ClsFunction.setcon must be open
' for the final ExecuteNonQuery.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' noe_sabt decides only the *_sabt flag of the stage named by noe_filde, written as 1 for True
    ''' and 0 for False. Every other flag is fixed by the stage. For example, noe_filde = "ms_" with
    ''' noe_sabt = False gives pi_sabt = 1, ms_sabt = 0, mt_sabt = 0 and p_mt_sabt = 0. With
    ''' noe_filde = "mt_" and noe_sabt = True, all four flags become 1.
    ''' </summary>
    Sub sabt_asli(ByVal noe_sabt As Boolean)

        ' Holds the rows that match the full key. Only its row count is read later, to choose
        ' between insert and update.
        Dim dt As New DataTable
        ' The lookup uses the same eleven-part WHERE clause as every update below, so the rows
        ' counted here are exactly the rows an update will change. Salmali and the a, sh, b, da
        ' and dy codes come from set_data; the g, k, m, t and t2 codes come from this form's own
        ' fields.
        Dim selcmd As New SqlClient.SqlCommand("select salmali from  budje_pishnahadi_hazineomrani  where salmali=@w_salmali and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy and code_g=@w_code_g and code_k=@w_code_k and code_m=@w_code_m  and code_t=@w_code_t and code_t2=@w_code_t2", ClsFunction.setcon)
        selcmd.Parameters.AddWithValue("@w_salmali", Trim(set_data.id_salmali))
        ' The two-argument If returns CStr(...) unless it is Nothing, and then returns an empty
        ' string. A missing code is therefore compared as '' instead of NULL, which matters
        ' because an SQL equality test against NULL never matches.
        selcmd.Parameters.AddWithValue("@w_code_a", If(CStr(set_data.code_a), ""))
        selcmd.Parameters.AddWithValue("@w_code_sh", If(CStr(set_data.code_sh), ""))
        selcmd.Parameters.AddWithValue("@w_code_b", If(CStr(set_data.code_b), ""))
        selcmd.Parameters.AddWithValue("@w_code_da", If(CStr(set_data.code_da), ""))
        selcmd.Parameters.AddWithValue("@w_code_dy", If(CStr(set_data.code_dy), ""))
        ' These five codes are read from the form's own fields, not from set_data. They must
        ' already be set for the current item before the method runs.
        selcmd.Parameters.AddWithValue("@w_code_g", If(CStr(code_g), ""))
        selcmd.Parameters.AddWithValue("@w_code_k", If(CStr(code_k), ""))
        selcmd.Parameters.AddWithValue("@w_code_m", If(CStr(code_m), ""))
        selcmd.Parameters.AddWithValue("@w_code_t", If(CStr(code_t), ""))
        selcmd.Parameters.AddWithValue("@w_code_t2", If(CStr(code_t2), ""))
        ' SqlDataAdapter.Fill opens a closed connection for the query and closes it again
        ' afterwards. This lookup therefore works either way, but the ExecuteNonQuery at the end
        ' does not open the connection for itself.
        Dim da As New SqlClient.SqlDataAdapter(selcmd)
        da.Fill(dt)

        ' A single command serves as either the insert or the update. Its text and extra
        ' parameters are chosen below by noe_filde and by whether the lookup found a row.
        Dim sqlcmd As New SqlClient.SqlCommand

        sqlcmd.Connection = ClsFunction.setcon
        ' The @w_ key parameters are added before any branch so that every update's WHERE clause
        ' can bind them. They repeat the lookup values, including the empty-string fallback. The
        ' insert texts do not refer to them.
        sqlcmd.Parameters.AddWithValue("@w_salmali", Trim(set_data.id_salmali))
        sqlcmd.Parameters.AddWithValue("@w_code_a", If(CStr(set_data.code_a), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_sh", If(CStr(set_data.code_sh), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_b", If(CStr(set_data.code_b), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_da", If(CStr(set_data.code_da), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_dy", If(CStr(set_data.code_dy), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_g", If(CStr(code_g), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_k", If(CStr(code_k), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_m", If(CStr(code_m), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_t", If(CStr(code_t), ""))
        sqlcmd.Parameters.AddWithValue("@w_code_t2", If(CStr(code_t2), ""))

        ' Option Compare Text makes this comparison case-insensitive. The four If blocks are
        ' separate, and none of them changes noe_filde, so at most one block runs. If noe_filde
        ' holds none of the four prefixes, the command reaches ExecuteNonQuery with no text.
        If noe_filde = "pi_" Then
            ' Zero matching rows leads to an insert. One or more matching rows leads to an update,
            ' which changes all of them.
            If dt.Rows.Count < 1 Then
                '*** set all tabs new ***********
                sqlcmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m," &
                                     " code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani," &
                                     " pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer," &
                                     " ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani," &
                                     " ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer," &
                                     " mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani," &
                                     " mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer," &
                                     " pi_sabt, ms_sabt, mt_sabt,p_mt_sabt ," &
                                     "p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi," &
                                     "  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer)" &
                                     " values( @salmali, @code_g, @code_k, @code_m," &
                                     " @code_t, @code_t2, @code_a, @code_sh," &
                                     " @code_b, @code_da, @code_dy, @pi_salshoro, @pi_salpayan, @pi_modateejra, @pi_olaviat, @pi_address," &
                                     " @pi_karfarma, @pi_paymani,@pi_amani, @pi_garardadi,@pi_sayer,@pi_moamalati,@pi_tamalok,@pi_ejrayi,@pi_jadid,@pi_nimasakhte,@pi_mostamer," &
                                     "@ms_salshoro,@ms_salpayan,@ms_modateejra,@ms_olaviat,@ms_address,@ms_karfarma,@ms_paymani,@ms_amani," &
                                     "@ms_garardadi,@ms_sayer,@ms_moamalati,@ms_tamalok,@ms_ejrayi,@ms_jadid,@ms_nimasakhte,@ms_mostamer," &
                                     "@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi," &
                                     "@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer," &
                                     "@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address," &
                                     " @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi," &
                                     " @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"

                ' The plain key parameters are added only in the insert branch, because only the
                ' insert text names them. They carry the raw values, without the empty-string
                ' fallback used by the @w_ parameters.
                sqlcmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                sqlcmd.Parameters.AddWithValue("@code_g", code_g)
                sqlcmd.Parameters.AddWithValue("@code_k", code_k)
                sqlcmd.Parameters.AddWithValue("@code_m", code_m)
                sqlcmd.Parameters.AddWithValue("@code_t", code_t)
                sqlcmd.Parameters.AddWithValue("@code_t2", code_t2)
                sqlcmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlcmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlcmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlcmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlcmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' At the pi_ stage the update rewrites the pi_, ms_, mt_ and p_mt_ value groups
                ' and all four flags. Saving at this stage therefore overwrites the later stages'
                ' stored values with the current form and resets ms_sabt, mt_sabt and p_mt_sabt to
                ' 0.
                sqlcmd.CommandText = " update budje_pishnahadi_hazineomrani set pi_salshoro=@pi_salshoro, pi_salpayan=@pi_salpayan, pi_modateejra=@pi_modateejra," &
                                    " pi_olaviat=@pi_olaviat, pi_address=@pi_address, pi_karfarma=@pi_karfarma, pi_paymani=@pi_paymani, pi_amani=@pi_amani," &
                                    " pi_garardadi=@pi_garardadi, pi_sayer=@pi_sayer, pi_moamalati=@pi_moamalati, pi_tamalok=@pi_tamalok, pi_ejrayi=@pi_ejrayi, pi_jadid=@pi_jadid, pi_nimasakhte=@pi_nimasakhte, pi_mostamer=@pi_mostamer," &
                                    " ms_salshoro=@ms_salshoro, ms_salpayan=@ms_salpayan, ms_modateejra=@ms_modateejra," &
                                    " ms_olaviat=@ms_olaviat, ms_address=@ms_address, ms_karfarma=@ms_karfarma, ms_paymani=@ms_paymani, ms_amani=@ms_amani," &
                                    " ms_garardadi=@ms_garardadi, ms_sayer=@ms_sayer, ms_moamalati=@ms_moamalati, ms_tamalok=@ms_tamalok, ms_ejrayi=@ms_ejrayi," &
                                    " ms_jadid=@ms_jadid, ms_nimasakhte=@ms_nimasakhte, ms_mostamer=@ms_mostamer," &
                                    " mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra," &
                                    " mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani," &
                                    " mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi," &
                                    " mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer," &
                                    " pi_sabt=@pi_sabt, ms_sabt=@ms_sabt,p_mt_sabt=@p_mt_sabt, mt_sabt=@mt_sabt," &
                                    " p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra," &
                                    " p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi," &
                                    " p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi," &
                                    " p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer" &
                                    " where   salmali=@w_salmali and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy and code_g=@w_code_g and code_k=@w_code_k and code_m=@w_code_m  and code_t=@w_code_t and code_t2=@w_code_t2"
                ' Text is already the SqlCommand default; it is set again here only on the update
                ' branches.
                sqlcmd.CommandType = CommandType.Text
            End If
            ' Val reads the leading numeric part of the text and returns a Double. For example,
            ' "1402" gives 1402, "12ab" gives 12, and an empty box gives 0, so a blank or partly
            ' typed number never raises an error here.
            sqlcmd.Parameters.AddWithValue("@pi_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@pi_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@pi_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@pi_olaviat", Val(t7.Text))
            ' Trim removes leading and trailing spaces before the text is stored.
            sqlcmd.Parameters.AddWithValue("@pi_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@pi_karfarma", Trim(t9.Text))
            ' The check box states are passed as Booleans, one column for each box.
            sqlcmd.Parameters.AddWithValue("@pi_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_ejrayi", c7.Checked)
            ' Each of the three radio buttons is stored in its own column, not as a single chosen
            ' value.
            sqlcmd.Parameters.AddWithValue("@pi_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@pi_mostamer", r3.Checked)

            ' The ms_ group receives exactly the same controls as the pi_ group. One save at this
            ' stage therefore makes all four groups identical.
            sqlcmd.Parameters.AddWithValue("@ms_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@ms_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@ms_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@ms_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@ms_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@ms_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@ms_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_mostamer", r3.Checked)

            sqlcmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)
            ' Only the current stage's flag follows noe_sabt.
            If noe_sabt Then
                sqlcmd.Parameters.AddWithValue("@pi_sabt", 1)
            Else
                sqlcmd.Parameters.AddWithValue("@pi_sabt", 0)
            End If

            ' At the pi_ stage the flags of all later stages are forced to 0 on both insert and
            ' update.
            sqlcmd.Parameters.AddWithValue("@ms_sabt", 0)
            sqlcmd.Parameters.AddWithValue("@mt_sabt", 0)
            sqlcmd.Parameters.AddWithValue("@p_mt_sabt", 0)

            '0000000000000000000...kol
            sqlcmd.Parameters.AddWithValue("@p_mt_salshoro", Val(t4.Text))
            ' The p_mt_ group also receives the same form values at this stage, so a row first
            ' created here has every value group filled.
            sqlcmd.Parameters.AddWithValue("@p_mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_mostamer", r3.Checked)
            '0000000000000000000...kol
        End If

        ' The ms_ stage writes the ms_, mt_ and p_mt_ groups and never touches the pi_ values.
        If noe_filde = "ms_" Then
            ' A row inserted at this stage lists no pi_ value columns, so those columns take
            ' whatever the table gives unnamed columns, while pi_sabt is still written as 1.
            If dt.Rows.Count < 1 Then
                '*** set all tabs new ***********
                sqlcmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m," &
                                     " code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy," &
                                     " ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani," &
                                     " ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer," &
                                     " mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani," &
                                     " mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer," &
                                     " pi_sabt, ms_sabt, mt_sabt,p_mt_sabt ," &
                                     "p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi," &
                                     "  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer)" &
                                     " values( @salmali, @code_g, @code_k, @code_m," &
                                     " @code_t, @code_t2, @code_a, @code_sh," &
                                     " @code_b, @code_da, @code_dy,@ms_salshoro,@ms_salpayan,@ms_modateejra,@ms_olaviat,@ms_address," &
                                     "@ms_karfarma,@ms_paymani,@ms_amani," &
                                     "@ms_garardadi,@ms_sayer,@ms_moamalati,@ms_tamalok,@ms_ejrayi,@ms_jadid,@ms_nimasakhte,@ms_mostamer," &
                                     "@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi," &
                                     "@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer," &
                                     "@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address," &
                                     " @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi," &
                                     " @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"

                ' These are the same plain key parameters as in the pi_ insert, and they are
                ' needed only because the insert text names them.
                sqlcmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                sqlcmd.Parameters.AddWithValue("@code_g", code_g)
                sqlcmd.Parameters.AddWithValue("@code_k", code_k)
                sqlcmd.Parameters.AddWithValue("@code_m", code_m)
                sqlcmd.Parameters.AddWithValue("@code_t", code_t)
                sqlcmd.Parameters.AddWithValue("@code_t2", code_t2)
                sqlcmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlcmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlcmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlcmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlcmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The update leaves the existing pi_ values unchanged but sets pi_sabt to 1. It
                ' also copies the form into the later groups and resets their flags to 0.
                sqlcmd.CommandText = " update budje_pishnahadi_hazineomrani set ms_salshoro=@ms_salshoro, ms_salpayan=@ms_salpayan, ms_modateejra=@ms_modateejra," &
                                    " ms_olaviat=@ms_olaviat, ms_address=@ms_address, ms_karfarma=@ms_karfarma, ms_paymani=@ms_paymani, ms_amani=@ms_amani," &
                                    " ms_garardadi=@ms_garardadi, ms_sayer=@ms_sayer, ms_moamalati=@ms_moamalati, ms_tamalok=@ms_tamalok, ms_ejrayi=@ms_ejrayi," &
                                    " ms_jadid=@ms_jadid, ms_nimasakhte=@ms_nimasakhte, ms_mostamer=@ms_mostamer," &
                                    " mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra," &
                                    " mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani," &
                                    " mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi," &
                                    " mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer," &
                                    " pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt, p_mt_sabt=@p_mt_sabt," &
                                    " p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra," &
                                    " p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi," &
                                    " p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi," &
                                    " p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer" &
                                    " where   salmali=@w_salmali and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy and code_g=@w_code_g and code_k=@w_code_k and code_m=@w_code_m  and code_t=@w_code_t and code_t2=@w_code_t2"
                sqlcmd.CommandType = CommandType.Text
            End If

            ' The ms_ group and the two later groups take the same form controls, in the same
            ' order as the pi_ stage.
            sqlcmd.Parameters.AddWithValue("@ms_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@ms_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@ms_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@ms_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@ms_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@ms_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@ms_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@ms_mostamer", r3.Checked)

            sqlcmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)
            ' At this stage pi_sabt is always 1, whatever noe_sabt is, marking the earlier stage
            ' as done.
            sqlcmd.Parameters.AddWithValue("@pi_sabt", 1)

            ' Only ms_sabt follows noe_sabt at this stage.
            If noe_sabt Then
                sqlcmd.Parameters.AddWithValue("@ms_sabt", 1)
            Else
                sqlcmd.Parameters.AddWithValue("@ms_sabt", 0)
            End If

            ' The flags of the later stages, mt_ and p_mt_, are reset to 0.
            sqlcmd.Parameters.AddWithValue("@mt_sabt", 0)
            sqlcmd.Parameters.AddWithValue("@p_mt_sabt", 0)

            ' The p_mt_ group is overwritten with the current form values here as well.
            sqlcmd.Parameters.AddWithValue("@p_mt_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_mostamer", r3.Checked)
        End If


        ' The p_mt_ stage comes third in the flag order. It writes the mt_ and p_mt_ value groups
        ' and leaves the pi_ and ms_ values alone.
        If noe_filde = "p_mt_" Then
            ' A new row created here names only the key, the mt_ and p_mt_ values and the four
            ' flags.
            If dt.Rows.Count < 1 Then
                '*** set all tabs new ***********
                sqlcmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m," &
                                     " code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy," &
                                     " mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani," &
                                     " mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer," &
                                     " pi_sabt, ms_sabt, mt_sabt,p_mt_sabt  ," &
                                     "p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi," &
                                     "  p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer)" &
                                     " values( @salmali, @code_g, @code_k, @code_m," &
                                     " @code_t, @code_t2, @code_a, @code_sh," &
                                     " @code_b, @code_da, @code_dy,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer," &
                                     "@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt  ,@p_mt_salshoro, @p_mt_salpayan, @p_mt_modateejra, @p_mt_olaviat, @p_mt_address," &
                                     " @p_mt_karfarma, @p_mt_paymani, @p_mt_amani, @p_mt_garardadi,  @p_mt_sayer, @p_mt_moamalati, @p_mt_tamalok, @p_mt_ejrayi," &
                                     " @p_mt_jadid, @p_mt_nimasakhte, @p_mt_mostamer)"

                ' These plain key parameters are used only by the insert text above.
                sqlcmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                sqlcmd.Parameters.AddWithValue("@code_g", code_g)
                sqlcmd.Parameters.AddWithValue("@code_k", code_k)
                sqlcmd.Parameters.AddWithValue("@code_m", code_m)
                sqlcmd.Parameters.AddWithValue("@code_t", code_t)
                sqlcmd.Parameters.AddWithValue("@code_t2", code_t2)
                sqlcmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlcmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlcmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlcmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlcmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The update copies the form into both the mt_ and p_mt_ groups. Any values saved
                ' earlier at the mt_ stage are therefore replaced by the current form.
                sqlcmd.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra," &
                                    " mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani," &
                                    " mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi," &
                                    " mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer," &
                                    " pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt,p_mt_sabt=@p_mt_sabt," &
                                    " p_mt_salshoro=@p_mt_salshoro, p_mt_salpayan=@p_mt_salpayan, p_mt_modateejra=@p_mt_modateejra," &
                                    " p_mt_olaviat=@p_mt_olaviat, p_mt_address=@p_mt_address, p_mt_karfarma=@p_mt_karfarma, p_mt_paymani=@p_mt_paymani, p_mt_amani=@p_mt_amani, p_mt_garardadi=@p_mt_garardadi," &
                                    " p_mt_sayer=@p_mt_sayer, p_mt_moamalati=@p_mt_moamalati, p_mt_tamalok=@p_mt_tamalok, p_mt_ejrayi=@p_mt_ejrayi," &
                                    " p_mt_jadid=@p_mt_jadid, p_mt_nimasakhte=@p_mt_nimasakhte, p_mt_mostamer=@p_mt_mostamer" &
                                    " where   salmali=@w_salmali and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy and code_g=@w_code_g and code_k=@w_code_k and code_m=@w_code_m  and code_t=@w_code_t and code_t2=@w_code_t2"
                sqlcmd.CommandType = CommandType.Text
            End If

            ' The mt_ group takes the same controls as every other group.
            sqlcmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)

            ' pi_sabt and ms_sabt are forced to 1 and mt_sabt to 0. This places p_mt_ after ms_
            ' and before mt_ in the flag order.
            sqlcmd.Parameters.AddWithValue("@pi_sabt", 1)
            sqlcmd.Parameters.AddWithValue("@ms_sabt", 1)
            sqlcmd.Parameters.AddWithValue("@mt_sabt", 0)
            ' Only p_mt_sabt follows noe_sabt at this stage.
            If noe_sabt Then
                sqlcmd.Parameters.AddWithValue("@p_mt_sabt", 1)
            Else
                sqlcmd.Parameters.AddWithValue("@p_mt_sabt", 0)
            End If

            '0000000000000000000...kol
            sqlcmd.Parameters.AddWithValue("@p_mt_salshoro", Val(t4.Text))
            ' Both insert and update write the p_mt_ values here, so the p_mt_ group always
            ' matches the mt_ group after this stage.
            sqlcmd.Parameters.AddWithValue("@p_mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@p_mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@p_mt_mostamer", r3.Checked)
            '0000000000000000000...kol

        End If

        ' The mt_ stage is last in the flag order. It writes only the mt_ value group and the four
        ' flags.
        If noe_filde = "mt_" Then
            ' Unlike the other inserts, this one lists no p_mt_ value columns. A row first created
            ' at this stage has only its mt_ values set by this code.
            If dt.Rows.Count < 1 Then
                '*** set all tabs new ***********
                sqlcmd.CommandText = "insert into budje_pishnahadi_hazineomrani( salmali, code_g, code_k, code_m," &
                                     " code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy," &
                                     " mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani," &
                                     " mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer," &
                                     " pi_sabt, ms_sabt, mt_sabt,p_mt_sabt)" &
                                     " values( @salmali, @code_g, @code_k, @code_m," &
                                     " @code_t, @code_t2, @code_a, @code_sh," &
                                     " @code_b, @code_da, @code_dy,@mt_salshoro,@mt_salpayan,@mt_modateejra,@mt_olaviat,@mt_address,@mt_karfarma,@mt_paymani,@mt_amani,@mt_garardadi,@mt_sayer,@mt_moamalati,@mt_tamalok,@mt_ejrayi,@mt_jadid,@mt_nimasakhte,@mt_mostamer," &
                                     "@pi_sabt,@ms_sabt,@mt_sabt,@p_mt_sabt)"

                ' These plain key parameters are used only by the insert text above.
                sqlcmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                sqlcmd.Parameters.AddWithValue("@code_g", code_g)
                sqlcmd.Parameters.AddWithValue("@code_k", code_k)
                sqlcmd.Parameters.AddWithValue("@code_m", code_m)
                sqlcmd.Parameters.AddWithValue("@code_t", code_t)
                sqlcmd.Parameters.AddWithValue("@code_t2", code_t2)
                sqlcmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlcmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlcmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlcmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlcmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The update leaves the p_mt_ values as they were, so values saved at the p_mt_
                ' stage survive a later save at this stage.
                sqlcmd.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro=@mt_salshoro, mt_salpayan=@mt_salpayan, mt_modateejra=@mt_modateejra," &
                                    " mt_olaviat=@mt_olaviat, mt_address=@mt_address, mt_karfarma=@mt_karfarma, mt_paymani=@mt_paymani, mt_amani=@mt_amani," &
                                    " mt_garardadi=@mt_garardadi, mt_sayer=@mt_sayer, mt_moamalati=@mt_moamalati, mt_tamalok=@mt_tamalok, mt_ejrayi=@mt_ejrayi," &
                                    " mt_jadid=@mt_jadid, mt_nimasakhte=@mt_nimasakhte, mt_mostamer=@mt_mostamer," &
                                    " pi_sabt=@pi_sabt, ms_sabt=@ms_sabt, mt_sabt=@mt_sabt,p_mt_sabt=@p_mt_sabt" &
                                    " where   salmali=@w_salmali and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy and code_g=@w_code_g and code_k=@w_code_k and code_m=@w_code_m  and code_t=@w_code_t and code_t2=@w_code_t2"
                sqlcmd.CommandType = CommandType.Text
            End If

            ' The mt_ group is the only value group written at this stage.
            sqlcmd.Parameters.AddWithValue("@mt_salshoro", Val(t4.Text))
            sqlcmd.Parameters.AddWithValue("@mt_salpayan", Val(t5.Text))
            sqlcmd.Parameters.AddWithValue("@mt_modateejra", Val(t6.Text))
            sqlcmd.Parameters.AddWithValue("@mt_olaviat", Val(t7.Text))
            sqlcmd.Parameters.AddWithValue("@mt_address", Trim(t8.Text))
            sqlcmd.Parameters.AddWithValue("@mt_karfarma", Trim(t9.Text))
            sqlcmd.Parameters.AddWithValue("@mt_paymani", c1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_amani", c2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_garardadi", c3.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_sayer", c4.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_moamalati", c5.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_tamalok", c6.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_ejrayi", c7.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_jadid", r1.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_nimasakhte", r2.Checked)
            sqlcmd.Parameters.AddWithValue("@mt_mostamer", r3.Checked)

            sqlcmd.Parameters.AddWithValue("@flag", 0)
            ' pi_sabt and ms_sabt are forced to 1, marking the earlier stages as done whatever
            ' noe_sabt is.
            sqlcmd.Parameters.AddWithValue("@pi_sabt", 1)
            sqlcmd.Parameters.AddWithValue("@ms_sabt", 1)
            ' Only mt_sabt follows noe_sabt at this stage.
            If noe_sabt Then
                sqlcmd.Parameters.AddWithValue("@mt_sabt", 1)
            Else
                sqlcmd.Parameters.AddWithValue("@mt_sabt", 0)
            End If

            ' p_mt_sabt is always 1 here, although the p_mt_ stage's own save can leave it 0.
            ' Saving at the mt_ stage therefore marks that stage as done too.
            sqlcmd.Parameters.AddWithValue("@p_mt_sabt", 1)

        End If

        ' This runs whichever insert or update was built above. Parameters that the chosen text
        ' does not name are still sent with the command, and SqlClient binds the rest by name, so
        ' the order of the AddWithValue calls does not matter. The connection from
        ' ClsFunction.setcon must be open at this point.
        sqlcmd.ExecuteNonQuery()
    End Sub

End Class
