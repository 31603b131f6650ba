' Posts one accounting document for a set of selected items and links it back to the source
' record. The AddNekolFilterParameters helper supplies the shared filter values: the fiscal-year
' id and the five code fields that scope every query and update. The posting function either
' creates a new header in sanad1 or appends to the document selected in DataGridView2. It then
' writes four sanad2 lines for each checked row of Form_Kh_AsnadNekol.DataGridView1. Finally it
' stamps the document number on the matching daryaft1kh record and shows it in t4. Option Compare
' Text makes the string comparisons below, including the date check, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Linq
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub AddNekolFilterParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Returns True only when every step reaches the end. Every early exit leaves the result False:
    ''' an empty document grid, a date mismatch, a date earlier than existing documents, or a failed
    ''' test_sand check. Each statement runs on its own connection from ClsFunction.setcon with no
    ''' shared transaction. If a later statement throws, rows written before it stay in the
    ''' database.
    ''' </summary>
    Private Function sabt_Form_Kh_Form_Kh_AsnadNekol() As Boolean
        sabt_Form_Kh_Form_Kh_AsnadNekol = False
        Dim Cmd_daryaft As SqlCommand
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        ' shatf holds the target document number, r_ins the next line number inside that document,
        ' and max_s the number given to a newly created document.
        Dim shatf, r_ins, max_s As Integer
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()

        shatf = 0
        r_ins = 0


        ' Edit path: the target is the document whose number sits in cell 0 of the current
        ' DataGridView2 row. New lines are appended after its existing ones.
        If Not sabt_new Then
            ' With no document rows there is nothing to append to, so the function returns False
            ' before running any query.
            If DataGridView2.Rows.Count < 1 Then Exit Function
            da.SelectCommand.Parameters.Clear()
            ' MAX(r) yields one row even when the document has no lines. In that case the value is
            ' DBNull, whose ToString is "", and Val("") is 0.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            AddNekolFilterParameters(da.SelectCommand)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")

            da.SelectCommand.Parameters.Clear()
            ' Reads the header date of the selected document. The later Rows(0) access expects
            ' that header to exist under the same scope filters.
            da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            AddNekolFilterParameters(da.SelectCommand)

            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(ds, "sanad1")

            ' New lines may only be added when the form date equals the stored document date. Both
            ' sides are trimmed, and the comparison is case-insensitive under Option Compare Text.
            If Trim(ds.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_Kh_AsnadNekol.TextBoxX2.Text) Then

                Pmsgbox.ShowMessage(MsgType.Error, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                ' dg_show runs before each early exit so the grid is redrawn after the error
                ' message.
                dg_show()
                Exit Function
            End If

            shatf = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' The next line number continues after the current maximum. For example, MAX(r) = 5
            ' gives r_ins = 6; a document with no lines gives 0 + 1 = 1.
            r_ins = (Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)

        End If

        If sabt_new Then

            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddNekolFilterParameters(da.SelectCommand)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad")
            ' Dates are compared as strings, so the order is only chronological when the stored
            ' dates share one fixed-width, year-first layout. With no earlier document, MAX
            ' returns DBNull, which becomes "", and a non-empty date is never less than "". The
            ' check is applied only when Form_sanad_ha1a.TestControlDate is True.
            If (Form_Kh_AsnadNekol.TextBoxX2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString) And Form_sanad_ha1a.TestControlDate Then

                Pmsgbox.ShowMessage(MsgType.Error, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                dg_show()
                Exit Function
            End If

            da.SelectCommand.Parameters.Clear()
            ' The new document number is the highest existing code_s in this scope plus one. For
            ' example, a maximum of 41 gives max_s = 42. With no documents the aggregate returns
            ' DBNull, so Val("") + 1 gives 1.
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddNekolFilterParameters(da.SelectCommand)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad11")
            If ds.Tables("sanad11").Rows.Count > 0 Then
                max_s = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                max_s = 1
            End If
            Dim Cmd As New SqlCommand
            Cmd.Connection = ClsFunction.setcon()
            ' The header is inserted with an empty description, taraz True and sabt_g False, with
            ' sabt_m taken from SabtSanadN. The date is the form's TextBoxX2 text, the same value
            ' checked above.
            Cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            Cmd.Parameters.AddWithValue("@salmali", id_salmali)
            Cmd.Parameters.AddWithValue("@code_s", max_s)
            Cmd.Parameters.AddWithValue("@date_s", Form_Kh_AsnadNekol.TextBoxX2.Text)
            Cmd.Parameters.AddWithValue("@sharh", "")
            Cmd.Parameters.AddWithValue("@taraz", True)
            Cmd.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            Cmd.Parameters.AddWithValue("@sabt_g", False)
            Cmd.Parameters.AddWithValue("@code_a", code_a)
            Cmd.Parameters.AddWithValue("@code_sh", code_sh)
            Cmd.Parameters.AddWithValue("@code_b", code_b)
            Cmd.Parameters.AddWithValue("@code_da", code_da)
            Cmd.Parameters.AddWithValue("@code_dy", code_dy)
            Cmd.ExecuteNonQuery()
            Dim CmdAtf As New SqlCommand
            CmdAtf.Connection = ClsFunction.setcon()
            ' Sets Atf to the same number just used as code_s. The lookup uses the string form of
            ' max_s together with the shared scope filters.
            CmdAtf.CommandText = "update sanad1 set Atf=@Atf  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            CmdAtf.Parameters.AddWithValue("@Atf", CStr(max_s))
            CmdAtf.Parameters.AddWithValue("@code_s", CStr(max_s))
            AddNekolFilterParameters(CmdAtf)
            CmdAtf.ExecuteNonQuery()
            ' Lines of the new document start at r = 1 and rise by one for each insert below.
            shatf = max_s
            r_ins = 1
        Else
            ' On the edit path, test_sand receives the selected document number with an empty
            ' second argument. A False result aborts before any line is written.
            If Not test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") Then Exit Function
        End If
        Dim str, str_ As String
        str = ""
        str = "نکول" & Trim(Form_Kh_AsnadNekol.TextBoxX1.Text) & " - " & Trim(Form_Kh_AsnadNekol.TextBoxX2.Text)
        If Form_Kh_AsnadNekol.t3.Text <> "" Then str = str & " - " & Trim(Form_Kh_AsnadNekol.t3.Text)
        str_ = ""
        If Form_Kh_AsnadNekol.DataGridView1.RowCount > 0 Then

            ' Each checked row (cell 0 True) produces four consecutive sanad2 lines. Two are
            ' debits and two are credits, all for the amount in cell 4, so each item adds equal
            ' debit and credit totals. For example, starting at r_ins = 1, two checked rows write
            ' r = 1 to 8 and leave r_ins at 9.
            For j As Integer = 0 To Form_Kh_AsnadNekol.DataGridView1.RowCount - 1
                If (Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(0).Value = True) Then


                    ' The line description is the fixed prefix, the TextBoxX1 number and cell 6.
                    ' Cell 14 and then cell 5 are appended only when non-blank. For example, "12",
                    ' "A", "" and "77" give prefix + "12 - A - 77". All four lines of the row
                    ' share this text.
                    str_ = "نکول " & Trim(Form_Kh_AsnadNekol.TextBoxX1.Text) & " - " & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(6).Value.ToString)
                    If Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(14).Value.ToString) <> "" Then str_ = str_ & " - " & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(14).Value.ToString)
                    If Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(5).Value.ToString) <> "" Then str_ = str_ & " - " & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(5).Value.ToString)
                    Dim Cmd_s2 As New SqlCommand
                    Cmd_s2.Connection = ClsFunction.setcon()

                    Cmd_s2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    Cmd_s2.Parameters.AddWithValue("@salmali", id_salmali)
                    Cmd_s2.Parameters.AddWithValue("@code_s", shatf)
                    Cmd_s2.Parameters.AddWithValue("@r", r_ins)
                    ' First line: debit under code 916002, split into group 9, sub 16, detail 2.
                    ' Its code_mh comes from cell 13, while the three other code fields hold 0.
                    Cmd_s2.Parameters.AddWithValue("@code_h", "916002")
                    Cmd_s2.Parameters.AddWithValue("@code_g", 9)
                    Cmd_s2.Parameters.AddWithValue("@code_k", 16)
                    Cmd_s2.Parameters.AddWithValue("@code_m", 2)
                    Cmd_s2.Parameters.AddWithValue("@code_t", 0)

                    Cmd_s2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(13).Value.ToString))
                    Cmd_s2.Parameters.AddWithValue("@sharh_articl", str_)
                    ' Val turns a blank or non-numeric amount cell into 0 rather than raising an
                    ' error.
                    Cmd_s2.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(4).Value.ToString))
                    Cmd_s2.Parameters.AddWithValue("@mab_bas", 0)
                    ' code_h_m is the account code with the cell-13 detail code appended when cell
                    ' 11 is positive, for example "916002" & "34" gives "91600234". Otherwise it
                    ' is the bare account code.
                    If Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString) > 0 Then
                        Cmd_s2.Parameters.AddWithValue("@code_h_m", "916002" & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(13).Value.ToString))
                    Else : Cmd_s2.Parameters.AddWithValue("@code_h_m", "916002")
                    End If

                    Cmd_s2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(5).Value.ToString))
                    Cmd_s2.Parameters.AddWithValue("@code_a", code_a)
                    Cmd_s2.Parameters.AddWithValue("@code_sh", code_sh)
                    Cmd_s2.Parameters.AddWithValue("@code_b", code_b)
                    Cmd_s2.Parameters.AddWithValue("@code_da", code_da)
                    Cmd_s2.Parameters.AddWithValue("@code_dy", code_dy)
                    Cmd_s2.Parameters.AddWithValue("@code_t2", 0)

                    ' Lines under 916xxx take their group and subgroup from cells 32 and 33. Lines
                    ' under 915xxx take them from cells 25 and 26.
                    Cmd_s2.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(32).Value.ToString))
                    Cmd_s2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(33).Value.ToString))

                    ' sh_atf stores the numeric value of TextBoxX1. noe_atf stores the same fixed
                    ' prefix text used in the description, which marks every line written here.
                    Cmd_s2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadNekol.TextBoxX1.Text))
                    Cmd_s2.Parameters.AddWithValue("@noe_atf", "نکول")

                    Cmd_s2.ExecuteNonQuery()
                    ' The line number is advanced after each insert, so all four lines of the item
                    ' get distinct, consecutive r values.
                    r_ins = r_ins + 1
                    Dim Cmd_m As New SqlCommand
                    Cmd_m.Connection = ClsFunction.setcon()

                    Cmd_m.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    Cmd_m.Parameters.AddWithValue("@salmali", id_salmali)
                    Cmd_m.Parameters.AddWithValue("@code_s", shatf)
                    Cmd_m.Parameters.AddWithValue("@r", r_ins)
                    ' Second line: credit under 915002 (group 9, sub 15, detail 2) for the same
                    ' amount. Here code_mh and the appended part of code_h_m come from cell 11.
                    Cmd_m.Parameters.AddWithValue("@code_h", "915002")
                    Cmd_m.Parameters.AddWithValue("@code_g", 9)
                    Cmd_m.Parameters.AddWithValue("@code_k", 15)
                    Cmd_m.Parameters.AddWithValue("@code_m", 2)
                    Cmd_m.Parameters.AddWithValue("@code_t", 0)

                    Cmd_m.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString))
                    Cmd_m.Parameters.AddWithValue("@sharh_articl", str_)
                    Cmd_m.Parameters.AddWithValue("@mab_bad", 0)
                    Cmd_m.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(4).Value.ToString))

                    If Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString) > 0 Then
                        Cmd_m.Parameters.AddWithValue("@code_h_m", "915002" & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString))
                    Else : Cmd_m.Parameters.AddWithValue("@code_h_m", "915002")
                    End If

                    Cmd_m.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(5).Value.ToString))
                    Cmd_m.Parameters.AddWithValue("@code_a", code_a)
                    Cmd_m.Parameters.AddWithValue("@code_sh", code_sh)
                    Cmd_m.Parameters.AddWithValue("@code_b", code_b)
                    Cmd_m.Parameters.AddWithValue("@code_da", code_da)
                    Cmd_m.Parameters.AddWithValue("@code_dy", code_dy)
                    Cmd_m.Parameters.AddWithValue("@code_t2", 0)
                    Cmd_m.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(25).Value.ToString))
                    Cmd_m.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(26).Value.ToString))

                    Cmd_m.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadNekol.TextBoxX1.Text))
                    Cmd_m.Parameters.AddWithValue("@noe_atf", "نکول")
                    Cmd_m.ExecuteNonQuery()

                    r_ins = r_ins + 1
                    Dim Cmd_m3 As New SqlCommand
                    Cmd_m3.Connection = ClsFunction.setcon()

                    Cmd_m3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    Cmd_m3.Parameters.AddWithValue("@salmali", id_salmali)
                    Cmd_m3.Parameters.AddWithValue("@code_s", shatf)
                    Cmd_m3.Parameters.AddWithValue("@r", r_ins)
                    ' Third line: debit under 915003 (group 9, sub 15, detail 3), again keyed by
                    ' cell 11.
                    Cmd_m3.Parameters.AddWithValue("@code_h", "915003")
                    Cmd_m3.Parameters.AddWithValue("@code_g", 9)
                    Cmd_m3.Parameters.AddWithValue("@code_k", 15)
                    Cmd_m3.Parameters.AddWithValue("@code_m", 3)
                    Cmd_m3.Parameters.AddWithValue("@code_t", 0)

                    Cmd_m3.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString))
                    Cmd_m3.Parameters.AddWithValue("@sharh_articl", str_)
                    Cmd_m3.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(4).Value.ToString))
                    Cmd_m3.Parameters.AddWithValue("@mab_bas", 0)

                    If Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString) > 0 Then
                        Cmd_m3.Parameters.AddWithValue("@code_h_m", "915003" & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString))
                    Else : Cmd_m3.Parameters.AddWithValue("@code_h_m", "915003")
                    End If

                    Cmd_m3.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(5).Value.ToString))
                    Cmd_m3.Parameters.AddWithValue("@code_a", code_a)
                    Cmd_m3.Parameters.AddWithValue("@code_sh", code_sh)
                    Cmd_m3.Parameters.AddWithValue("@code_b", code_b)
                    Cmd_m3.Parameters.AddWithValue("@code_da", code_da)
                    Cmd_m3.Parameters.AddWithValue("@code_dy", code_dy)
                    Cmd_m3.Parameters.AddWithValue("@code_t2", 0)
                    Cmd_m3.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(25).Value.ToString))
                    Cmd_m3.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(26).Value.ToString))

                    Cmd_m3.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadNekol.TextBoxX1.Text))
                    Cmd_m3.Parameters.AddWithValue("@noe_atf", "نکول")
                    Cmd_m3.ExecuteNonQuery()

                    r_ins = r_ins + 1
                    Dim cmde As New SqlCommand
                    cmde.Connection = ClsFunction.setcon()

                    cmde.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cmde.Parameters.AddWithValue("@salmali", id_salmali)
                    cmde.Parameters.AddWithValue("@code_s", shatf)
                    cmde.Parameters.AddWithValue("@r", r_ins)
                    ' Fourth line: credit under 916003 (group 9, sub 16, detail 3). It mirrors the
                    ' first line's use of cell 13, together with the cell-11 test for the appended
                    ' code.
                    cmde.Parameters.AddWithValue("@code_h", "916003")
                    cmde.Parameters.AddWithValue("@code_g", 9)
                    cmde.Parameters.AddWithValue("@code_k", 16)
                    cmde.Parameters.AddWithValue("@code_m", 3)
                    cmde.Parameters.AddWithValue("@code_t", 0)

                    cmde.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(13).Value.ToString))
                    cmde.Parameters.AddWithValue("@sharh_articl", str_)
                    cmde.Parameters.AddWithValue("@mab_bad", 0)
                    cmde.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(4).Value.ToString))

                    If Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(11).Value.ToString) > 0 Then
                        cmde.Parameters.AddWithValue("@code_h_m", "916003" & Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(13).Value.ToString))
                    Else : cmde.Parameters.AddWithValue("@code_h_m", "916003")
                    End If

                    cmde.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(5).Value.ToString))
                    cmde.Parameters.AddWithValue("@code_a", code_a)
                    cmde.Parameters.AddWithValue("@code_sh", code_sh)
                    cmde.Parameters.AddWithValue("@code_b", code_b)
                    cmde.Parameters.AddWithValue("@code_da", code_da)
                    cmde.Parameters.AddWithValue("@code_dy", code_dy)
                    cmde.Parameters.AddWithValue("@code_t2", 0)
                    cmde.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(32).Value.ToString))
                    cmde.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadNekol.DataGridView1.GetRow(j).Cells(33).Value.ToString))

                    cmde.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadNekol.TextBoxX1.Text))
                    cmde.Parameters.AddWithValue("@noe_atf", "نکول")
                    cmde.ExecuteNonQuery()
                    r_ins = r_ins + 1

                End If
            Next

        End If

        Cmd_daryaft = New SqlCommand
        Cmd_daryaft.Connection = ClsFunction.setcon()
        ' Links the source record to the document by writing shatf into its sanad field. The
        ' update is limited to rows with Noe = 3 in the same scope.
        Cmd_daryaft.CommandText = " update daryaft1kh set sanad=@sanad where     Noe=3 and  code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        Cmd_daryaft.CommandType = CommandType.Text
        Cmd_daryaft.Parameters.AddWithValue("@sanad", shatf)
        ' Val followed by CStr normalises the typed number, so " 012" becomes "12" before it is
        ' matched against code_d.
        Cmd_daryaft.Parameters.AddWithValue("@code_d", CStr(Val(Form_Kh_AsnadNekol.TextBoxX1.Text)))
        AddNekolFilterParameters(Cmd_daryaft)

        Cmd_daryaft.ExecuteNonQuery()

        ' Shows the posted document number on the calling form.
        Form_Kh_AsnadNekol.t4.Text = shatf

        ds = Nothing
        ' Reached only after the header (if any), all lines and the source-record update have been
        ' written.
        sabt_Form_Kh_Form_Kh_AsnadNekol = True


    End Function

End Class
