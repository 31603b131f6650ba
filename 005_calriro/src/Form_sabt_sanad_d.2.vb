' Posts the opening-period cheque rows of Form_Kh_Aval_Bank_Bargashti_Sandog1's grid as balanced
' pairs of lines in sanad2. sabt_Form_Kh_avaldore first reads the voucher number (code_s of the
' sanad1 row with code_s '1') and the next free row number r. It then writes a debit line and a
' credit line, with the same amount and description, for each grid row whose column 40 reads as
' zero. The string noe_form on that form picks the wording of both the description and noe_atf,
' while id_salmali and the class fields code_a, code_sh, code_b, code_da and code_dy are copied
' into every line. Option Compare Text makes every string comparison in the file case-insensitive,
' including the noe_form checks.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanad_d
    Inherits Form

    ''' <summary>
    ''' Returns True only after the loop ends. A database failure is rethrown rather than turned
    ''' into False, so callers never receive False from this function.
    ''' </summary>
    Public Function sabt_Form_Kh_avaldore() As Boolean
        Dim ok As Boolean = False
        Dim adp As New SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = setcon()
        Dim MaxS As Integer = 0
        Dim MaxR As Integer = 0

        ' Reads the highest r already used under voucher code_s '1' for id_salmali, so new lines
        ' can be numbered after it.
        adp.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where code_s='1' and  salmali=@salmali"
        adp.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "sanad2")

        ' The @salmali parameter added above stays in SelectCommand.Parameters, so this second
        ' query is filtered by the same value without adding it again.
        adp.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where code_s='1' and  salmali=@salmali"
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "sanad1")

        ' Takes code_s from the first sanad1 row. If no sanad1 row matches, Rows(0) throws before
        ' anything is inserted.
        MaxS = Val(ds.Tables("sanad1").Rows(0)(1).ToString())
        ' MAX over no rows still returns one NULL row, which ToString turns into an empty string
        ' and Val into 0, so MaxR starts at 1. If the existing maximum is 7, MaxR starts at 8.
        MaxR = Val(ds.Tables("sanad2").Rows(0)(0).ToString()) + 1

        Dim sharh_kol As String = ""
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows.Count - 1 Step 1
                ' Val also gives 0 for blank or non-numeric text, so such rows are posted too. A
                ' cell whose Value is Nothing makes .ToString() throw and stops the loop.
                If Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(40).Value.ToString()) = 0 Then

                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Sandog" Then
                        ' The description starts with a noe_form-specific prefix followed by the
                        ' trimmed column 4.
                        sharh_kol = "اول دوره نزذ صندوق  - " & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(4).Value.ToString())
                    End If
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bank" Then
                        sharh_kol = "اول دوره نزد بانک  - " & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(4).Value.ToString())
                    End If
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bargashti" Then
                        sharh_kol = " اول دوره برگشتی  - " & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(4).Value.ToString())
                    End If
                    ' Columns 13 and 3 are each appended after " - " only when they are non-blank
                    ' once trimmed, giving prefix - col4 - col13 - col3.
                    If Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(13).Value.ToString()) <> "" Then
                        sharh_kol = sharh_kol & " - " & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(13).Value.ToString())
                    End If

                    If Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(3).Value.ToString()) <> "" Then
                        sharh_kol = sharh_kol & " - " & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(3).Value.ToString())
                    End If

                    ' Both inserts for a cheque share one connection from setcon() and one
                    ' transaction. If the credit insert fails, the debit line is rolled back.
                    Dim command As SqlCommand = New SqlCommand()
                    command.Connection = setcon()
                    ' The debit line takes its account codes from column 9 (code_h), columns 19–22
                    ' (code_g, code_k, code_m, code_t) and column 10 (code_mh).
                    command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    command.Parameters.AddWithValue("@salmali", id_salmali.ToString())
                    ' Both lines of a pair carry the same salmali and code_s. Only r, the account
                    ' columns and the side of the amount differ between them.
                    command.Parameters.AddWithValue("@code_s", MaxS)
                    command.Parameters.AddWithValue("@r", MaxR)
                    command.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(9).Value.ToString()))
                    command.Parameters.AddWithValue("@code_g", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(19).Value.ToString()))
                    command.Parameters.AddWithValue("@code_k", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(20).Value.ToString()))
                    command.Parameters.AddWithValue("@code_m", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(21).Value.ToString()))
                    command.Parameters.AddWithValue("@code_t", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(22).Value.ToString()))
                    command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(10).Value.ToString()))

                    command.Parameters.AddWithValue("@sharh_articl", sharh_kol)
                    ' On the debit side, the column 2 amount goes to mab_bad and mab_bas is 0. The
                    ' credit line mirrors this, so each pair balances.
                    command.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(2).Value.ToString()))
                    command.Parameters.AddWithValue("@mab_bas", 0)
                    ' When column 9 is numerically positive, code_h_m is the two trimmed texts
                    ' joined: column 9 "12" and column 10 "5" give "125". Otherwise it is column 9
                    ' alone.
                    If Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(9).Value.ToString()) > 0 Then
                        command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(9).Value.ToString()) & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(10).Value.ToString())))
                    Else
                        command.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(9).Value.ToString()))
                    End If
                    command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(3).Value.ToString()))
                    ' These class-level values are copied unchanged into every line this function
                    ' writes.
                    command.Parameters.AddWithValue("@code_a", code_a)
                    command.Parameters.AddWithValue("@code_sh", code_sh)
                    command.Parameters.AddWithValue("@code_b", code_b)
                    command.Parameters.AddWithValue("@code_da", code_da)
                    command.Parameters.AddWithValue("@code_dy", code_dy)

                    command.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(23).Value.ToString()))
                    command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(24).Value.ToString()))
                    command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(25).Value.ToString()))
                    command.Parameters.AddWithValue("@sh_atf", 1)
                    ' @noe_atf is added only when noe_form equals one of these three names, and
                    ' the label text follows the same choice as the description prefix.
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Sandog" Then
                        command.Parameters.AddWithValue("@noe_atf", "اول دوره نزذ صندوق")
                    End If
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bank" Then
                        command.Parameters.AddWithValue("@noe_atf", "اول دوره نزدبانک")
                    End If
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bargashti" Then
                        command.Parameters.AddWithValue("@noe_atf", "اول دوره نزذ برگشتی")
                    End If
                    ' SqlConnection.BeginTransaction throws on a closed connection, so setcon()
                    ' must hand back an opened one.
                    Dim tran As SqlTransaction = command.Connection.BeginTransaction()
                    command.Transaction = tran
                    Try
                    command.ExecuteNonQuery()

                    ' The credit line takes the next r, so each cheque uses two consecutive row
                    ' numbers.
                    MaxR += 1
                    Dim command1 As SqlCommand = New SqlCommand()
                    ' command1 reuses the debit command's connection and is given tran as well.
                    ' SqlClient rejects a command on a connection with a pending local transaction
                    ' unless its Transaction property is set.
                    command1.Connection = command.Connection
                    command1.Transaction = tran
                    command1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    command1.Parameters.AddWithValue("@salmali", id_salmali.ToString())
                    command1.Parameters.AddWithValue("@code_s", MaxS)
                    command1.Parameters.AddWithValue("@r", MaxR)
                    ' The credit line takes its account codes from column 11 (code_h), columns
                    ' 26–29 and column 12 (code_mh), and its extra codes from columns 30–32.
                    command1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(11).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(26).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(27).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(28).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(29).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(12).Value.ToString()))

                    command1.Parameters.AddWithValue("@sharh_articl", sharh_kol)
                    command1.Parameters.AddWithValue("@mab_bad", 0)
                    command1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(2).Value.ToString()))
                    ' This is the same rule as the debit side, applied to columns 11 and 12:
                    ' column 11 "30" and column 12 "2" give "302".
                    If Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(11).Value.ToString()) > 0 Then
                        command1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(11).Value.ToString()) & Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(12).Value.ToString())))
                    Else
                        command1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(11).Value.ToString())))
                    End If
                    command1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(3).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_a", code_a)
                    command1.Parameters.AddWithValue("@code_sh", code_sh)
                    command1.Parameters.AddWithValue("@code_b", code_b)
                    command1.Parameters.AddWithValue("@code_da", code_da)
                    command1.Parameters.AddWithValue("@code_dy", code_dy)

                    command1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(30).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(31).Value.ToString()))
                    command1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.Rows(i).Cells(32).Value.ToString()))
                    command1.Parameters.AddWithValue("@sh_atf", 1)
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Sandog" Then
                        command1.Parameters.AddWithValue("@noe_atf", "اول دوره نزذ صندوق")
                    End If
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bank" Then
                        command1.Parameters.AddWithValue("@noe_atf", "اول دوره نزدبانک")
                    End If
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bargashti" Then
                        command1.Parameters.AddWithValue("@noe_atf", "اول دوره نزذ برگشتی")
                    End If
                    command1.ExecuteNonQuery()
                    ' The pair becomes permanent only here, after both inserts have succeeded.
                    tran.Commit()
                    Catch
                        ' Only the current pair is undone. Pairs from earlier grid rows were
                        ' committed in their own transactions and stay in sanad2.
                        tran.Rollback()
                        Throw
                    End Try
                    ' Moves past the credit line's r. If MaxR started at 8, the first pair uses 8
                    ' and 9, and the next posted row uses 10 and 11.
                    MaxR += 1

                End If
            Next
        End If

        ds = Nothing
        ' This is reached only when every qualifying row has been inserted without an exception.
        ok = True
        sabt_Form_Kh_avaldore = ok
    End Function


End Class
