' Posts a sanad1/sanad2 entry for the rows ticked in the Form_Kh_Odat grid, then links it to the
' odat_chek_dayafti1 row whose code is in t1. sabt_Form_Kh_Odat works in one of two modes. With
' sabt_new True it creates a new sanad1 row under the next code_s in scope. Otherwise it appends
' to the code_s current in DataGridView2, after checking that row's date against t2. It then walks
' the grid and inserts sanad2 rows that put the grid amount in mab_bad on one row and in mab_bas
' on another, numbering them in column r through s_tartib. Their code_h values come either from
' grid columns or from pish_farz rows looked up by name, depending on r1, set_narmafzar.NoeMali
' and the marker text in grid column 45. All statements except the code_hasab lookup filter by or
' write id_salmali, code_a, code_sh, code_b, code_da and code_dy, and Option Compare Text makes
' the date and marker string comparisons text comparisons.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Runtime.InteropServices.Marshal

Imports win = System.Windows.Forms
Imports excel = Microsoft.Office.Interop.Excel


Imports System.Data.OleDb
Imports Janus.Data


Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form


#Region "sabt_Form_Kh_Odat"
    ''' <summary>
    ''' Builds the whole entry in one call and returns True only after the final odat_chek_dayafti1
    ''' update and the form refresh. Every Exit Function leaves the implicit return value at its
    ''' default of False. In append mode the selected code_s must also pass test_sand, called with
    ''' that code_s and an empty string, before any sanad2 row is written. Statements run one after
    ''' another without a transaction in this method, so an exception part way through leaves the
    ''' rows already inserted in place.
    ''' </summary>
    Private Function sabt_Form_Kh_Odat() As Boolean

        ' b carries the last statement, which writes the final code_s onto the odat_chek_dayafti1
        ' row after all sanad2 rows exist.
        Dim b As SqlCommand

        ' c1 and c3 are given a fresh SqlCommand before each insert, so parameters from one row
        ' never carry over to the next; the local cAc variables play the same role inside the
        ' blocks.
        Dim c1 As SqlCommand
        Dim c3 As SqlCommand

        ' c11 is used once, for the sanad1 insert in new mode.
        Dim c11 As SqlCommand

        ' The adapter only runs lookups. Each Fill adds a table under its own name to dtt, and the
        ' names sanad2, sanad1, sanad and sanad11 must stay distinct. Filling an existing table
        ' name would add rows to it, and Rows(0) would keep returning the earlier result.
        Dim mycon As New SqlDataAdapter
        Dim dtt As New DataSet

        '---------------------------
        mycon.SelectCommand = New SqlClient.SqlCommand
        ' Only the select command gets the connection, because the adapter never writes changes
        ' back; inserts and updates use their own commands.
        mycon.SelectCommand.Connection = ClsFunction.setcon
        '------------------------------
        Dim code_s As Integer = 0
        ' code_s is the value every sanad2 insert and the final update use; s_tartib is the next
        ' value for column r within that code_s.
        Dim s_tartib As Integer = 0

        ' Append mode: new sanad2 rows go under the code_s current in DataGridView2 and continue
        ' its existing r numbering.
        If sabt_new = False Then
            ' With an empty grid there is no current row to read, so the method returns False at
            ' once without a message.
            If DataGridView2.Rows.Count < 1 Then Exit Function
            ' The filter matches the scope fields written into every insert below, so the max is
            ' taken over exactly the rows this method could have written.
            mycon.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            mycon.SelectCommand.CommandType = CommandType.Text
            ' Clear is required because the same SelectCommand is reused for each lookup; adding
            ' the same names again would leave duplicate parameters.
            mycon.SelectCommand.Parameters.Clear()
            ' The current row's first cell is sent as trimmed text here; further down the same
            ' cell is parsed with Val for the number itself.
            mycon.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            ' Appending an empty string turns a Nothing field into an empty string, so
            ' AddWithValue always gets a non-null value.
            mycon.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
            ' max(r) over no rows returns one row holding NULL. Its ToString is empty and Val
            ' gives 0, so a code_s with no rows continues at r = 1, and one whose highest r is 4
            ' continues at 5.
            mycon.Fill(dtt, "sanad2")
            '-------------------------------------------------------
            mycon.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            ' The second lookup reads date_s of the same sanad1 row, so that rows are never
            ' appended under a date other than the one on the form.
            mycon.SelectCommand.CommandType = CommandType.Text
            mycon.SelectCommand.Parameters.Clear()
            mycon.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            mycon.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
            ' This result is filled under its own table name so the max(r) result stays readable
            ' in the sanad2 table.
            mycon.Fill(dtt, "sanad1")
            ' Rows(0) is read directly, so the selected code_s must have a sanad1 row in this
            ' scope. The trimmed texts are compared under Option Compare Text. Any difference
            ' shows the error, refreshes through dg_show and returns False before anything is
            ' written.
            If Trim(dtt.Tables("sanad1").Rows(0)(0)) <> Trim(Form_Kh_Odat.t2.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            '-------------------------------------------------------
            code_s = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' Val takes only the leading numeric part and gives 0 for empty text; this is one past
            ' the highest r, as traced at the max(r) query.
            s_tartib = Val(dtt.Tables("sanad2").Rows(0)(0).ToString) + 1
        End If
        ' New mode: a fresh sanad1 row is created and its sanad2 rows start at r = 1.
        If sabt_new = True Then
            ' max(date_s) is a string maximum. It equals the latest date only while every stored
            ' date_s uses the same fixed-width text layout as t2, and the check below compares the
            ' same way.
            mycon.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            mycon.SelectCommand.CommandType = CommandType.Text
            mycon.SelectCommand.Parameters.Clear()
            mycon.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
            ' This result is filled under the table name sanad, apart from the sanad11 lookup that
            ' follows.
            mycon.Fill(dtt, "sanad")
            '-------------
            If Form_Kh_Odat.t2.Text < dtt.Tables("sanad").Rows(0)(0).ToString And form_sanad_ha1a.TestControlDate = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            '---

            mycon.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1   where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            ' The next code_s is one above the highest in scope. An aggregate without GROUP BY
            ' returns a single row, and with no rows in scope its NULL becomes empty text, Val 0
            ' and so code_s = 1. A scope whose highest code_s is 57 gets 58.
            mycon.SelectCommand.CommandType = CommandType.Text
            mycon.SelectCommand.Parameters.Clear()
            mycon.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
            mycon.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
            mycon.Fill(dtt, "sanad11")
            If dtt.Tables("sanad11").Rows.Count > 0 Then
                code_s = Val(dtt.Tables("sanad11").Rows(0)(0).ToString) + 1
            Else
                code_s = 1
            End If
            '--------------------------
            c11 = New SqlCommand
            ' The sanad1 insert writes an empty sharh, taraz as True, sabt_g as False and sabt_m
            ' from SabtSanadN. date_s is the text of t2 as typed, which is the same text the date
            ' check above compared.
            c11.Connection = ClsFunction.setcon
            c11.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            ' AddWithValue takes its second argument as the value, so the SqlDbType written here
            ' is replaced by the .Value assignment. The parameter type sent is inferred from the
            ' final value rather than from the enum shown, and this holds for every AddWithValue
            ' call below.
            c11.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
            c11.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
            c11.Parameters.AddWithValue("@date_s", SqlDbType.NVarChar).Value = Form_Kh_Odat.t2.Text
            c11.Parameters.AddWithValue("@sharh", SqlDbType.VarChar).Value = ""
            c11.Parameters.AddWithValue("@taraz", SqlDbType.Bit).Value = True
            ' SabtSanadN decides sabt_m for the whole entry, since only this new sanad1 row
            ' carries it.
            c11.Parameters.AddWithValue("@sabt_m", SqlDbType.Bit).Value = SabtSanadN
            c11.Parameters.AddWithValue("@sabt_g", SqlDbType.Bit).Value = False
            '-----
            c11.Parameters.AddWithValue("@code_a", SqlDbType.NVarChar).Value = code_a
            c11.Parameters.AddWithValue("@code_sh", SqlDbType.NVarChar).Value = code_sh
            '--
            c11.Parameters.AddWithValue("@code_b", SqlDbType.NVarChar).Value = code_b
            c11.Parameters.AddWithValue("@code_da", SqlDbType.NVarChar).Value = code_da
            c11.Parameters.AddWithValue("@code_dy", SqlDbType.NVarChar).Value = code_dy
            ' From here on the sanad1 row exists even if a later statement throws.
            c11.ExecuteNonQuery()
            ' Atf of the sanad1 row just inserted is set to code_s itself. The WHERE clause uses
            ' the same code_s and scope, so it reaches that row, and the statement goes through
            ' objDbfunctions.FunQry as one concatenated SQL text.
            objDbfunctions.FunQry("update sanad1 set Atf='" & code_s & "'  where code_s='" & code_s & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            code_s = code_s
            ' New-mode rows are numbered from 1. In the append branch that follows, the test_sand
            ' gate replaces both this insert and the numbering reset.
            s_tartib = 1


        Else
            'اگر از اسناد دائمی به اسناد موقت لینک شود
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") = False Then Exit Function
        End If

        ' Rows of the Form_Kh_Odat default instance are visited top to bottom, so grid order fixes
        ' the order of the r values.
        For j As Integer = 0 To Form_Kh_Odat.DataGridView1.Rows.Count - 1

            ' Column 7 is the selection cell. A DBNull or False value skips the row entirely,
            ' writing nothing and leaving s_tartib unchanged, so r stays consecutive within this
            ' call.
            If IsDBNull(Form_Kh_Odat.DataGridView1.Rows(j).Cells(7).Value) = False Then
                If Form_Kh_Odat.DataGridView1.Rows(j).Cells(7).Value = True Then

                    '---------ثبت اسناد حقوقی و عودت چک ------------------
                    Dim sharh_articl As String = ""

                    ' The sharh_articl prefix depends on r1, followed directly by the t1 text, " -
                    ' " and the trimmed cell 3. With t1 "12" and cell 3 "5501" the text ends in
                    ' "12 - 5501", with no space after the prefix.
                    If Form_Kh_Odat.r1.Checked = True Then

                        ' This same text becomes the description of every sanad2 row written for
                        ' this grid row, until t4 is appended further down.
                        sharh_articl = "عودت چک" & Trim(Form_Kh_Odat.t1.Text) & " - " & Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)

                    Else
                        sharh_articl = "حقوقی کردن چک" & Trim(Form_Kh_Odat.t1.Text) & " - " & Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                    End If

                    If Form_Kh_Odat.r1.Checked = True Then
                        ' In r1 mode, when NoeMali is not 4 and column 45 reads "hogogi", two rows
                        ' are written. The first puts the cell 2 amount in mab_bad under the
                        ' pish_farz entry looked up here, and the second puts it in mab_bas under
                        ' the entry looked up next.
                        If set_narmafzar.NoeMali <> 4 And Form_Kh_Odat.DataGridView1.Rows(j).Cells(45).Value.ToString.Trim = "hogogi" Then
                            Dim tb As New DataTable

                            ' name_h is matched through ClsFunction.toPersianSQL, and Rows(0) is
                            ' read below without a count check, so a matching pish_farz row must
                            ' exist in scope for this branch.
                            tb = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد حقوقی' ") & "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            c1 = New SqlCommand
                            c1.Connection = ClsFunction.setcon
                            c1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            c1.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                            c1.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                            c1.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                            ' Form_tarif_hasab.code_hasab builds code_h from the five parts
                            ' code_g, code_k, code_m, code_t and code_t2 of the pish_farz row. The
                            ' same five parts are also stored separately below.
                            c1.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            c1.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb.Rows(0)(0).ToString)
                            c1.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb.Rows(0)(1).ToString)
                            c1.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb.Rows(0)(2).ToString)
                            c1.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb.Rows(0)(3).ToString)
                            ' This row carries no code_mh; a detail value appears only on the
                            ' mab_bas row of the pair.
                            c1.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = 0
                            c1.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                            ' Val of the cell 2 text gives the amount, and the other amount column
                            ' is written as 0. Empty text gives 0.
                            c1.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                            c1.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = 0
                            ' @code_h_m receives a String even though Money is written; the .Value
                            ' assignment replaces the enum, so it is sent as text equal to code_h
                            ' because this row has no code_mh.
                            c1.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            c1.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                            '----------------------------------------------------------------
                            c1.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                            c1.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                            '-------------------
                            c1.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                            c1.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                            c1.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                            ' code_t2 is the fifth pish_farz column, the same value passed last to
                            ' code_hasab above.
                            c1.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb.Rows(0)(4).ToString)
                            ' Both group columns are 0 on this row; only the mab_bas row below
                            ' takes code_goroh and code_zirgoroh from the grid.
                            c1.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = 0
                            c1.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = 0
                            '--------------------
                            c1.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                            '---------------------------
                            c1.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"
                            ' Every sanad2 insert in this method stores Val(t1) in sh_atf and the
                            ' same noe_atf literal, whichever mode r1 selects.
                            c1.ExecuteNonQuery()
                            ' s_tartib advances only after an insert, so each row in this code_s
                            ' gets the next r.
                            s_tartib = s_tartib + 1

                            '---------------------------

                            tb = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'اسناد حقوقی' ") & "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            ' The second row of the pair: code_h from the pish_farz entry looked
                            ' up just above, and the cell 2 amount in mab_bas.
                            Dim cAc = New SqlCommand
                            cAc.Connection = ClsFunction.setcon
                            cAc.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cAc.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                            cAc.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                            cAc.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                            cAc.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            cAc.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb.Rows(0)(0).ToString)
                            cAc.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb.Rows(0)(1).ToString)
                            cAc.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb.Rows(0)(2).ToString)
                            cAc.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb.Rows(0)(3).ToString)
                            ' code_mh is the number in cell 13; an empty cell gives 0.
                            cAc.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString)
                            cAc.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                            cAc.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = 0
                            cAc.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                            ' When cell 13 is positive, code_h_m is code_h followed directly by
                            ' the cell 13 text. For example, "1104" and "7" give "11047";
                            ' otherwise it equals code_h.
                            If Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString) > 0 Then
                                cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString))) & Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString)
                            Else
                                cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            End If
                            cAc.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                            '----------------------------------------------------------------
                            cAc.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                            cAc.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                            '-------------------
                            cAc.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                            cAc.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                            cAc.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                            cAc.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb.Rows(0)(4).ToString)
                            ' Cells 36 and 37 give code_goroh and code_zirgoroh on this row, and
                            ' the same cells feed the grid-based mab_bas row further down.
                            cAc.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(36).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(37).Value.ToString)
                            '--------------
                            cAc.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                            '---------------------------
                            cAc.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"

                            '--------------------------------
                            cAc.ExecuteNonQuery()
                            ' After this pair, r has advanced by two for this grid row.
                            s_tartib = s_tartib + 1

                        End If
                    End If
                    '---------------------------------------------------
                    If Form_Kh_Odat.r1.Checked = False Then
                        ' In the other mode, when NoeMali is not 4 and column 45 reads
                        ' "bargashti", a pair is also written. It is mirrored against the r1 pair:
                        ' the second pish_farz entry takes the mab_bad row with cell 13 and cells
                        ' 36 and 37, and the first takes the mab_bas row.
                        If set_narmafzar.NoeMali <> 4 And Form_Kh_Odat.DataGridView1.Rows(j).Cells(45).Value.ToString.Trim = "bargashti" Then

                            Dim tb As New DataTable

                            ' This branch also reads Rows(0) without a count check, so the named
                            ' pish_farz row must exist in scope.
                            tb = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'اسناد حقوقی' ") & "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            c1 = New SqlCommand
                            c1.Connection = ClsFunction.setcon
                            c1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            c1.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                            c1.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                            c1.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                            c1.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            c1.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb.Rows(0)(0).ToString)
                            c1.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb.Rows(0)(1).ToString)
                            c1.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb.Rows(0)(2).ToString)
                            c1.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb.Rows(0)(3).ToString)
                            ' Here the mab_bad row carries the cell 13 detail, the reverse of the
                            ' r1 pair, where it sat on the mab_bas row.
                            c1.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString)
                            c1.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                            c1.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                            c1.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = 0
                            If Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString) > 0 Then
                                ' The same concatenation as in the r1 pair: code_h followed by the
                                ' cell 13 text when that value is positive.
                                c1.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString))) & Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString)
                            Else
                                c1.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            End If

                            c1.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                            '----------------------------------------------------------------
                            c1.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                            c1.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                            '-------------------
                            c1.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                            c1.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                            c1.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                            c1.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb.Rows(0)(4).ToString)
                            c1.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(36).Value.ToString)
                            c1.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(37).Value.ToString)
                            '--------------------
                            c1.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                            '---------------------------
                            c1.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"


                            '---------------------------------------------
                            c1.ExecuteNonQuery()
                            ' s_tartib now points past the first row of this pair.
                            s_tartib = s_tartib + 1
                            '--------------------------------------------------------------------------------------------------------------------------------------
                            tb = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد حقوقی' ") & "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            ' The mab_bas row of this pair uses the pish_farz entry that took the
                            ' mab_bad side in r1 mode, with code_mh and both group columns 0.
                            Dim cAc = New SqlCommand
                            cAc.Connection = ClsFunction.setcon
                            cAc.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cAc.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                            cAc.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                            cAc.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                            cAc.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            cAc.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb.Rows(0)(0).ToString)
                            cAc.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb.Rows(0)(1).ToString)
                            cAc.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb.Rows(0)(2).ToString)
                            cAc.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb.Rows(0)(3).ToString)
                            cAc.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = 0
                            cAc.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                            cAc.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = 0
                            cAc.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                            ' With no code_mh on this row, code_h_m repeats code_h.
                            cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                            cAc.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                            '----------------------------------------------------------------
                            cAc.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                            cAc.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                            '-------------------------------------------------------------
                            cAc.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                            cAc.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                            cAc.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                            '----------------------------------------------------------------
                            cAc.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb.Rows(0)(4).ToString)
                            cAc.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = 0
                            cAc.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = 0
                            '--------------------
                            cAc.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                            '---------------------------
                            cAc.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"
                            '---------------------------------------------------

                            '------------------------
                            cAc.ExecuteNonQuery()
                            ' Both rows of the mode-specific pair are written before the main
                            ' block below, so they take the lower r values.
                            s_tartib = s_tartib + 1

                        End If
                    End If
                    '---------------------------------------------------
                    If Trim(Form_Kh_Odat.t4.Text) <> "" Then sharh_articl = sharh_articl & " - " & Trim(Form_Kh_Odat.t4.Text)
                    ' Just before this test, a non-empty t4 is appended to sharh_articl, so it
                    ' reaches only the rows written from here on. Rows marked "hogogi" stop here,
                    ' so in r1 mode they get only the pair above and in the other mode nothing.
                    ' When NoeMali is 4 the pairs above never run, so other markers get only the
                    ' rows below.
                    If Form_Kh_Odat.DataGridView1.Rows(j).Cells(45).Value.ToString.Trim <> "hogogi" Then
                        ' When NoeMali is not 4, the mab_bad row is built entirely from grid
                        ' columns. When it is 4, it comes from daryaft_daramad or from pish_farz,
                        ' depending on r1.
                        If set_narmafzar.NoeMali <> 4 Then

                            '----------------------------------------------------
                            '------------------ بخش جدید نسخه کد دار
                            c3 = New SqlCommand
                            c3.Connection = ClsFunction.setcon
                            c3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            c3.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                            c3.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                            c3.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                            ' code_h is the cell 10 text as it stands, while code_g to code_t come
                            ' from cells 24 to 27 and code_t2 from cell 28; code_hasab is not
                            ' called on this path.
                            c3.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(10).Value.ToString)
                            c3.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(24).Value.ToString)
                            c3.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(25).Value.ToString)
                            c3.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(26).Value.ToString)
                            c3.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(27).Value.ToString)
                            ' Cell 11 supplies code_mh for this mab_bad row, and the mab_bas row
                            ' further down uses cell 13.
                            c3.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(11).Value.ToString)
                            c3.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                            c3.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                            c3.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = 0
                            ' code_h_m is the cell 10 text followed by the cell 11 text when cell
                            ' 11 is positive, otherwise cell 10 alone.
                            If Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(11).Value.ToString) > 0 Then
                                c3.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(10).Value.ToString) & Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(11).Value.ToString))
                            Else
                                c3.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(10).Value.ToString))
                            End If
                            c3.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                            '----------------------------------------------------------------
                            c3.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                            c3.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                            '-------------------------------------------------------------
                            c3.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                            c3.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                            c3.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                            '----------------------------------------------------------------
                            c3.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(28).Value.ToString)
                            c3.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(29).Value.ToString)
                            c3.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(30).Value.ToString)
                            '--------------------
                            c3.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                            '---------------------------
                            c3.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"

                            ' This is the single mab_bad row for the grid row on the NoeMali-not-4
                            ' path.
                            c3.ExecuteNonQuery()
                            s_tartib = s_tartib + 1

                        Else
                            ' NoeMali 4 in r1 mode: the mab_bad rows come from daryaft_daramad
                            ' rows whose id equals the number in cell 38.
                            If Form_Kh_Odat.r1.Checked = True Then

                                ' tb is refilled on each pass of the loop below; tb1 holds the
                                ' daryaft_daramad rows.
                                Dim tb, tb1 As New DataTable

                                ' The filter keeps only rows with code_g_daramad above 0. The id
                                ' comes from Val of cell 38, so an empty cell searches for id 0.
                                tb1 = objDbfunctions.FunQry("SELECT        code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,mablag_chek,code_gv_daramad,code_zv_daramad,id  FROM  daryaft_daramad   where code_g_daramad>0 and  salmali='" & id_salmali & "' and id=" & Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(38).Value.ToString) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                ' With no matching row, no mab_bad row is written for this grid
                                ' row and only the mab_bas row below follows.
                                If tb1.Rows.Count > 0 Then
                                    Dim g As Integer
                                    Dim k As Integer
                                    Dim m As Integer
                                    Dim t As Integer
                                    Dim t2 As Integer
                                    ' Each returned row yields one insert and one r. Its amount is
                                    ' mablag_chek, column 5, not the grid amount in cell 2.
                                    For i1 As Integer = 0 To tb1.Rows.Count - 1

                                        g = Val(tb1.Rows(i1)(0).ToString)
                                        k = Val(tb1.Rows(i1)(1).ToString)
                                        m = Val(tb1.Rows(i1)(2).ToString)

                                        t = Val(tb1.Rows(i1)(3).ToString)
                                        t2 = Val(tb1.Rows(i1)(4).ToString)

                                        ' code_h is looked up in code_hasab by the five parts,
                                        ' without scope fields, and Rows(0) is read directly, so
                                        ' that combination must exist there.
                                        tb = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & g & " and code_k=" & k & " and code_m=" & m & " and code_t=" & t & " and  code_t2=" & t2 & "  ", ClsFunction.DataType.DataTable)
                                        c1 = New SqlCommand
                                        c1.Connection = ClsFunction.setcon
                                        c1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                        c1.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                                        c1.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                                        c1.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                                        ' code_h_m below starts from this same trimmed code_h
                                        ' text.
                                        c1.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(tb.Rows(0)(0).ToString)
                                        c1.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb1.Rows(i1)(0).ToString)
                                        c1.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb1.Rows(i1)(1).ToString)
                                        c1.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb1.Rows(i1)(2).ToString)
                                        c1.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb1.Rows(i1)(3).ToString)
                                        ' With code_gv_daramad 0, code_mh is 0. Otherwise it is
                                        ' the text of code_gv_daramad followed by code_zv_daramad,
                                        ' so 3 and 12 give "312", sent as a string parameter.
                                        If Val(tb1.Rows(i1)("code_gv_daramad").ToString) = 0 Then
                                            c1.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = 0
                                        Else
                                            c1.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = Trim(tb1.Rows(i1)("code_gv_daramad").ToString) & Trim(tb1.Rows(i1)("code_zv_daramad").ToString)
                                        End If
                                        c1.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                                        c1.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = Val(tb1.Rows(i1)(5).ToString)
                                        c1.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = 0
                                        ' code_h_m follows the same rule: code_h alone, or code_h
                                        ' followed by both daramad group texts.
                                        If Val(tb1.Rows(i1)("code_gv_daramad").ToString) = 0 Then
                                            c1.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(tb.Rows(0)(0).ToString)
                                        Else
                                            c1.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(tb.Rows(0)(0).ToString) & Trim(tb1.Rows(i1)("code_gv_daramad").ToString) & Trim(tb1.Rows(i1)("code_zv_daramad").ToString)
                                        End If

                                        c1.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                                        '----------------------------------------------------------------
                                        c1.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                                        c1.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                                        '-------------------------------------------------------------
                                        c1.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                                        c1.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                                        c1.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                                        '----------------------------------------------------------------
                                        c1.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb1.Rows(i1)(4).ToString)
                                        ' The daramad group values go to code_goroh and
                                        ' code_zirgoroh as numbers, apart from the concatenated
                                        ' forms above.
                                        c1.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = Val(tb1.Rows(i1)("code_gv_daramad").ToString)
                                        c1.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = Val(tb1.Rows(i1)("code_zv_daramad").ToString)
                                        '-------------------
                                        c1.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                                        '---------------------------
                                        c1.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"
                                        c1.ExecuteNonQuery()
                                        ' r advances once per daryaft_daramad row, so two matches
                                        ' use two consecutive r values.
                                        s_tartib = s_tartib + 1

                                    Next
                                End If

                            End If
                            '------------کد 107102
                            If Form_Kh_Odat.r1.Checked = False Then

                                ' NoeMali 4 in the other mode: one mab_bad row under the pish_farz
                                ' entry looked up here, with the cell 2 amount.
                                Dim tb As New DataTable
                                tb = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'اسناد دریافتنی حقوقی شده' ") & "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                                ' Unlike the pish_farz lookups in the pairs above, this one is
                                ' checked. When nothing matches, no mab_bad row is written and
                                ' only the mab_bas row below follows.
                                If tb.Rows.Count > 0 Then

                                    Dim cAc = New SqlCommand
                                    cAc.Connection = ClsFunction.setcon
                                    cAc.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                    cAc.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                                    cAc.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                                    cAc.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                                    cAc.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                                    cAc.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb.Rows(0)(0).ToString)
                                    cAc.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb.Rows(0)(1).ToString)
                                    cAc.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb.Rows(0)(2).ToString)
                                    cAc.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb.Rows(0)(3).ToString)
                                    cAc.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = 0
                                    cAc.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                                    ' The grid amount in cell 2 goes to mab_bad here, and the
                                    ' mab_bas row below carries the same cell 2 amount.
                                    cAc.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                                    cAc.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = 0
                                    cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                                    cAc.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                                    '----------------------------------------------------------------
                                    cAc.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                                    cAc.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                                    '-------------------------------------------------------------
                                    cAc.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                                    cAc.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                                    cAc.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                                    '----------------------------------------------------------------
                                    cAc.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb.Rows(0)(4).ToString)
                                    cAc.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = 0
                                    cAc.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = 0
                                    '-------------------
                                    cAc.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                                    '---------------------------
                                    cAc.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"


                                    cAc.ExecuteNonQuery()
                                    ' r advances only inside the guard, so a missing pish_farz row
                                    ' leaves no gap.
                                    s_tartib = s_tartib + 1

                                End If
                            End If

                        End If
                        '------------------------------------------------------------
                        If Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(31).Value.ToString) > 0 Then

                            ' Every grid row reaching this point gets one mab_bas row for the cell
                            ' 2 amount. When cell 31 is positive its code_h comes from grid cells
                            ' 12 and 31 to 37; otherwise it comes from a pish_farz entry.
                            Dim cAc = New SqlCommand
                            cAc.Connection = ClsFunction.setcon
                            cAc.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cAc.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                            cAc.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                            cAc.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                            ' code_h is the cell 12 text as it stands, and cells 31 to 34 supply
                            ' code_g to code_t.
                            cAc.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(12).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(31).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(32).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(33).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(34).Value.ToString)
                            ' Cell 13 supplies code_mh here. The mab_bad row of the NoeMali-not-4
                            ' path used cell 11 instead.
                            cAc.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString)
                            cAc.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                            '------------
                            cAc.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = 0
                            cAc.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                            ' code_h_m is the cell 12 text followed by the cell 13 text when cell
                            ' 13 is positive, otherwise cell 12 alone.
                            If Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString) > 0 Then
                                cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(12).Value.ToString) & Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(13).Value.ToString))
                            Else
                                cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(12).Value.ToString)
                            End If
                            cAc.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)

                            '----------------------------------------------------------------
                            cAc.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                            cAc.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                            '-------------------------------------------------------------
                            cAc.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                            cAc.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                            cAc.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                            '----------------------------------------------------------------
                            '--------------------
                            cAc.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(35).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(36).Value.ToString)
                            cAc.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(37).Value.ToString)
                            '-------------------
                            cAc.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                            '---------------------------
                            cAc.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"
                            cAc.ExecuteNonQuery()
                            ' This usually closes the grid row's rows, and the next ticked row
                            ' continues from the new s_tartib.
                            s_tartib = s_tartib + 1

                            '----------------------------------------------------------------
                        Else
                            ' Fallback when cell 31 is 0 or empty: the mab_bas row uses the
                            ' pish_farz entry looked up here.
                            Dim tb As New DataTable
                            tb = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'اسناد دریافتنی نزد صندوق' ") & "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            ' Guarded like the other NoeMali-4 lookup. With no matching pish_farz
                            ' row, no mab_bas row is written for this grid row.
                            If tb.Rows.Count > 0 Then

                                Dim cAc = New SqlCommand
                                cAc.Connection = ClsFunction.setcon
                                cAc.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cAc.Parameters.AddWithValue("@salmali", SqlDbType.NVarChar).Value = id_salmali
                                cAc.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
                                cAc.Parameters.AddWithValue("@r", SqlDbType.Int).Value = s_tartib
                                cAc.Parameters.AddWithValue("@code_h", SqlDbType.NVarChar).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                                cAc.Parameters.AddWithValue("@code_g", SqlDbType.Int).Value = Val(tb.Rows(0)(0).ToString)
                                cAc.Parameters.AddWithValue("@code_k", SqlDbType.Int).Value = Val(tb.Rows(0)(1).ToString)
                                cAc.Parameters.AddWithValue("@code_m", SqlDbType.Int).Value = Val(tb.Rows(0)(2).ToString)
                                cAc.Parameters.AddWithValue("@code_t", SqlDbType.Int).Value = Val(tb.Rows(0)(3).ToString)
                                cAc.Parameters.AddWithValue("@code_mh", SqlDbType.Int).Value = 0
                                cAc.Parameters.AddWithValue("@sharh_articl", SqlDbType.NVarChar).Value = sharh_articl
                                cAc.Parameters.AddWithValue("@mab_bad", SqlDbType.Money).Value = 0
                                ' Only the cell 2 amount is written here, and code_mh and both
                                ' group columns are 0 on this path.
                                cAc.Parameters.AddWithValue("@mab_bas", SqlDbType.Money).Value = Val(Form_Kh_Odat.DataGridView1.Rows(j).Cells(2).Value.ToString)
                                cAc.Parameters.AddWithValue("@code_h_m", SqlDbType.Money).Value = Trim(Form_tarif_hasab.code_hasab(Val(tb.Rows(0)(0).ToString), Val(tb.Rows(0)(1).ToString), Val(tb.Rows(0)(2).ToString), Val(tb.Rows(0)(3).ToString), Val(tb.Rows(0)(4).ToString)))
                                cAc.Parameters.AddWithValue("@sh_fish", SqlDbType.NVarChar).Value = Trim(Form_Kh_Odat.DataGridView1.Rows(j).Cells(3).Value.ToString)
                                '----------------------------------------------------------------
                                cAc.Parameters.AddWithValue("@code_a", SqlDbType.VarChar).Value = code_a
                                cAc.Parameters.AddWithValue("@code_sh", SqlDbType.VarChar).Value = code_sh
                                '-------------------------------------------------------------
                                cAc.Parameters.AddWithValue("@code_b", SqlDbType.VarChar).Value = code_b
                                cAc.Parameters.AddWithValue("@code_da", SqlDbType.VarChar).Value = code_da
                                cAc.Parameters.AddWithValue("@code_dy", SqlDbType.VarChar).Value = code_dy
                                '----------------------------------------------------------------
                                cAc.Parameters.AddWithValue("@code_t2", SqlDbType.Int).Value = Val(tb.Rows(0)(4).ToString)
                                cAc.Parameters.AddWithValue("@code_goroh", SqlDbType.Int).Value = 0
                                cAc.Parameters.AddWithValue("@code_zirgoroh", SqlDbType.Int).Value = 0
                                '-------------------
                                cAc.Parameters.AddWithValue("@sh_atf", SqlDbType.Money).Value = Val(Form_Kh_Odat.t1.Text)
                                '---------------------------
                                cAc.Parameters.AddWithValue("@noe_atf", SqlDbType.NVarChar).Value = "عودت چک"


                                cAc.ExecuteNonQuery()
                                ' After the loop, s_tartib is one past the last r written; it is
                                ' not used again.
                                s_tartib = s_tartib + 1

                            End If
                        End If
                    End If
                    '----------------------------
                    '------------------------------------------------------------

                End If
            End If

        Next

        '---------------------------------------------
        b = New SqlClient.SqlCommand
        ' Runs after the loop whatever the number of ticked rows. With none ticked in new mode,
        ' the new sanad1 row is still linked to odat_chek_dayafti1 with no sanad2 rows.
        b.Connection = ClsFunction.setcon
        b.CommandText = " update odat_chek_dayafti1 set code_s=@code_s where code=@code and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

        b.CommandType = CommandType.Text
        b.Parameters.AddWithValue("@code_s", SqlDbType.Int).Value = code_s
        ' @code is the trimmed t1 text, the same value that Val turned into sh_atf on every
        ' inserted row.
        b.Parameters.AddWithValue("@code", Trim(Form_Kh_Odat.t1.Text))
        b.Parameters.AddWithValue("@salmali", id_salmali & "")
        b.Parameters.AddWithValue("@code_a", code_a & "")
        b.Parameters.AddWithValue("@code_sh", code_sh & "")
        b.Parameters.AddWithValue("@code_b", code_b & "")
        b.Parameters.AddWithValue("@code_da", code_da & "")
        b.Parameters.AddWithValue("@code_dy", code_dy & "")
        ' If no odat_chek_dayafti1 row matches, the update changes nothing and raises no error;
        ' its returned count is not read.
        b.ExecuteNonQuery()


        ' t3 shows the final code_s, either the new one or the one appended to.
        Form_Kh_Odat.t3.Text = code_s
        ' c1 is moved to its second item before db_show reloads the form, so the reload sees that
        ' choice.
        Form_Kh_Odat.c1.SelectedIndex = 1 'حالت تایید لاگردد
        ' db_show runs only on the success path; the early exits above call dg_show on this form
        ' instead.
        Form_Kh_Odat.db_show()
        ' Dropping the DataSet reference is the last use of the lookup results.
        dtt = Nothing
        ' Assigning to the function name sets the value that Return passes back below.
        sabt_Form_Kh_Odat = True
        ''----------------------------
Exist_function:
        ' Reached only by falling through from the success path, so the value returned here is
        ' True.
        Return sabt_Form_Kh_Odat
    End Function
#End Region

End Class
