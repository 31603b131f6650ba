' Edits tax income sheets, each a header row in DaramadTax1 with its lines in DaramadTax2, keyed
' by sheet number (TextBox1) within the fiscal year and the set_data code_a, code_sh, code_b,
' code_da and code_dy scope. Pressing Enter in the description box runs the main path:
' closed-accounts check, removal of orphan lines, description save, date check, insert of a new
' sheet when the grid is empty, then sabt1 to rewrite the header and move focus into the grid.
' db_show reloads lines and totals, and it locks the header once a voucher number sits in t4.
' sabt2, del_k, del, b_sabt and print all reach the same sheet through SheetCommand and
' SheetWhere. The id field marks the sheet this form created, and header writes go ahead only
' while TextBox1 still holds that number.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of the sheet this form inserted, set only when insert picks the number itself. It
    ''' starts at 0, so a blank TextBox1 (Val gives 0) also passes the checks against it in the
    ''' Enter handler, sabt1 and del_k.
    ''' </summary>
    Private id As Integer
    ''' <summary>
    ''' When False, a new line's sharh_articl is stored empty; when True, it copies the trimmed
    ''' header description from TextBox3. Both insert and insert1 follow it.
    ''' </summary>
    Private copysharhkoliSoratrize As Boolean
    ''' <summary>
    ''' Set True once insert passes its checks, and back to False when the new-sheet path finishes
    ''' or fails; the path that hands over to insert1 leaves it True.
    ''' </summary>
    Private InsertAval As Boolean
    ''' <summary>
    ''' Written by both insert and sabt1 into the header's code_g, code_k, code_m, code_t and
    ''' code_t2 columns. Nothing in this file assigns them, so they are read as they stand.
    ''' </summary>
    Public g1 As Integer
    Public k1 As Integer
    Public m1 As Integer
    Public t1 As Integer
    Public t2 As Integer
    ''' <summary>
    ''' Written with zv, mv1, mv2 and mv3 into the matching header columns by insert and sabt1;
    ''' these are likewise never assigned in this file.
    ''' </summary>
    Public gv As Integer
    Public zv As Integer
    Public mv1 As Integer
    Public mv2 As Integer
    Public mv3 As Integer
    Public noe As Integer
    Public tager_shomare As Integer

    ''' <summary>
    ''' Header controls: TextBox1 holds the sheet number, TextBox2 the date and TextBox3 the
    ''' description that Enter submits. TextBoxX3 is read through Val as the customer id, so
    ''' non-numeric text stores 0.
    ''' </summary>
    Friend WithEvents TextBox3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ' The payable total (قابل پرداخت) the designer makes as TextboxX_fensaro4, under its other name (New joins them).
    Friend WithEvents TextboxX_chekad4 As Global.calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CheckBoxX1 As DevComponents.DotNetBar.Controls.CheckBoxX
    ''' <summary>
    ''' ComboBox19 and ComboBox1 are stored by their trimmed text (noe_kala, noe_moamele). ComboBox2
    ''' is stored by SelectedIndex in RavwshTasviya, which is -1 when nothing is chosen.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Contract number, saved trimmed to the header's ShGarardad column by insert and sabt1.
    ''' </summary>
    Friend WithEvents ShGarardad As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' Creates a sheet or adds a line to one. After the closed-accounts and bank checks it looks up
    ''' a DaramadTax1 header for TextBox1's number. With no header, it writes line r=1 to
    ''' DaramadTax2 and then the header; with one, it hands over to insert1.
    ''' </summary>
    Private Function insert() As Boolean
        tager_shomare = 0
        Dim t8 = objDbfunctions
        Dim t As DataTable


        ' Any sanad row with noe='1' in this scope means the temporary accounts are closed, and
        ' nothing is written.
        t = CType(t8.FunQry("select  * from  sanad where  noe='1'  AND salmali='" & set_data.id_salmali.ToString() & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable), DataTable)

        If t.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1,
                          " حسابهای موقت بسته شده است",
                          "خطا ",
                          MessageBoxButtons.OK,
                          MessageBoxIcon.Error,
                          MessageBoxDefaultButton.Button1,
                          MessageBoxOptions.RightAlign,
                          MsgBoxStyle.OkOnly)
            Exit Function
        End If

        ' A receiving place must be chosen before anything is saved. Focus goes to TIdBank, whose
        ' text becomes the header's code_h.
        If TNameBank.Text.Trim() = "" Then
            Pmsgbox.ShowMessage(1,
                                               "لطفا محل دریافت را انتخاب نمایید",
                                               "خطا ",
                                               MessageBoxButtons.OK,
                                               MessageBoxIcon.Error,
                                               MessageBoxDefaultButton.Button1,
                                               MessageBoxOptions.RightAlign,
                                               MsgBoxStyle.OkOnly)
            TIdBank.Focus()
            Exit Function
        End If
        InsertAval = True
        Dim dataAdapter As New SqlDataAdapter()
        Dim ds As New DataSet()

        dataAdapter.SelectCommand = New SqlCommand()
        dataAdapter.SelectCommand.Connection = ClsFunction.setcon()

        ' With no matching header the new-sheet branch runs. If TextBox1 is blank there, the
        ' number comes from max_cod; otherwise the typed number is used.
        dataAdapter.SelectCommand.CommandText = "SELECT code_s FROM  DaramadTax1  where code_s=@code_s and salmali='" & set_data.id_salmali.ToString() & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        dataAdapter.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)

        dataAdapter.SelectCommand.CommandType = CommandType.Text
        dataAdapter.Fill(ds, "sanad50")

        If (ds.Tables("sanad50").Rows.Count < 1) Then
            Dim cmd As New SqlCommand()
            cmd.Connection = ClsFunction.setcon()
            ' The line goes in before the header. If the header insert below fails, this r=1 line
            ' stays without a header until the Enter handler's orphan cleanup, which runs while
            ' the grid is empty, removes it.
            cmd.CommandText = "insert into DaramadTax2(salmali,code_s,r,mab_bad,code_a,code_sh,code_b,code_da,code_dy,sharh_articl,id_moshtari,takhfif)values(@salmali,@code_s,@r,@mab_bad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sharh_articl,@id_moshtari,@takhfif)"

            cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())

            If Trim(Me.TextBox1.Text) = "" Then
                ' max_cod reads DaramadTax1, which this line insert does not touch. This call and
                ' the two made for the header below therefore return the same number, unless
                ' another session adds a header in between.
                cmd.Parameters.AddWithValue("@code_s", max_cod())

            Else
                cmd.Parameters.AddWithValue("@code_s", Val(Me.TextBox1.Text))

            End If

            ' The first line starts as row 1 with zero amount and zero discount; sabt2 later
            ' writes the grid's values over it.
            cmd.Parameters.AddWithValue("@r", 1)
            cmd.Parameters.AddWithValue("@mab_bad", 0)


            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.Parameters.AddWithValue("@id_moshtari", Val(Me.TextBoxX3.Text))
            cmd.Parameters.AddWithValue("@takhfif", 0)
            If copysharhkoliSoratrize = False Then cmd.Parameters.AddWithValue("@sharh_articl", "") _
          Else cmd.Parameters.AddWithValue("@sharh_articl", Me.TextBox3.Text.Trim())
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                InsertAval = False
                Exit Function
            End Try

            Dim cmds As New SqlCommand()
            cmds.Connection = ClsFunction.setcon()
            ' The header takes the classification fields and gv to mv3 as they stand, plus the
            ' current values of the header controls.
            cmds.CommandText = "insert into DaramadTax1(arzieshafodeh,salmali,code_s,date_s,sharh,code_a,code_sh,code_b,code_da,code_dy,code_h, code_g, code_k, code_m, code_t,code_t2,id_moshtari,noe_kala,noe_moamele,nam_moshtari,gv,zv,mv1,mv2,mv3,RavwshTasviya,ShGarardad)values(@arzieshafodeh,@salmali,@code_s,@date_s,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_h, @code_g, @code_k, @code_m, @code_t,@code_t2,@id_moshtari,@noe_kala,@noe_moamele,@nam_moshtari,@gv,@zv,@mv1,@mv2,@mv3,@RavwshTasviya,@ShGarardad)"

            cmds.Parameters.AddWithValue("@arzieshafodeh", CheckBoxX1.Checked)
            cmds.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())

            If Trim(Me.TextBox1.Text) = "" Then
                cmds.Parameters.AddWithValue("@code_s", max_cod())
                ' id records the number this form created; from then on it lets sabt1, del_k and
                ' the description update act on that sheet only.
                id = max_cod()

            Else
                cmds.Parameters.AddWithValue("@code_s", Val(Me.TextBox1.Text))

            End If

            cmds.Parameters.AddWithValue("@date_s", Me.TextBox2.Text)

            cmds.Parameters.AddWithValue("@sharh", Me.TextBox3.Text)
            cmds.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmds.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmds.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmds.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmds.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmds.Parameters.AddWithValue("@code_h", Me.TIdBank.Text.Trim())
            cmds.Parameters.AddWithValue("@code_g", g1)
            cmds.Parameters.AddWithValue("@code_k", k1)
            cmds.Parameters.AddWithValue("@code_m", m1)
            cmds.Parameters.AddWithValue("@code_t", t1)
            cmds.Parameters.AddWithValue("@code_t2", t2)
            cmds.Parameters.AddWithValue("@id_moshtari", Val(Me.TextBoxX3.Text.Trim()))
            cmds.Parameters.AddWithValue("@noe_kala", Me.ComboBox19.Text.Trim())
            cmds.Parameters.AddWithValue("@noe_moamele", Me.ComboBox1.Text.Trim())
            cmds.Parameters.AddWithValue("@nam_moshtari", Me.TextBoxX4.Text.Trim())
            cmds.Parameters.AddWithValue("@gv", gv)
            cmds.Parameters.AddWithValue("@zv", zv)
            cmds.Parameters.AddWithValue("@mv1", mv1)
            cmds.Parameters.AddWithValue("@mv2", mv2)
            cmds.Parameters.AddWithValue("@mv3", mv3)
            ' The index, not the text, is stored, so the saved value depends on the order of
            ' ComboBox2's items.
            cmds.Parameters.AddWithValue("@RavwshTasviya", Me.ComboBox2.SelectedIndex)
            cmds.Parameters.AddWithValue("@ShGarardad", Me.ShGarardad.Text.Trim())
            Try
                cmds.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                InsertAval = False
                Exit Function
            End Try


            ' If max_cod gives the highest number plus one, subtracting 1 shows the new sheet's
            ' number. Example: with headers up to 41, the sheet got 42, max_cod now gives 43 and
            ' TextBox1 shows 42. The voucher box is cleared so insert1 treats the sheet as having
            ' no voucher.
            If Trim(Me.TextBox1.Text) = "" Then
                Me.TextBox1.Clear()
                Me.TextBox1.Text = max_cod() - 1
                Me.t4.Text = ""
                Me.t4.Tag = ""
            Else
                ' A typed number was used as is, so the grid is reloaded for it instead.
                db_show()

            End If
            InsertAval = False
        Else
            ' The header already exists, so only a new blank line is appended.
            insert1()
        End If

    End Function

    ''' <summary>
    ''' Appends a blank line to the existing sheet at the next row number. Every classification and
    ''' account field starts as zero or empty, for the grid to fill. It does nothing once the sheet
    ''' has a voucher.
    ''' </summary>
    Private Sub insert1()
        ' Either a positive voucher number in t4 or a non-zero Tag on it blocks new lines.
        If Val(t4.Text) > 0 Or Val(t4.Tag) <> 0 Then
            Exit Sub
        End If
        tager_shomare = 0
        Dim code_g2 As Double = 0
        Dim code_k2 As Double = 0
        Dim code_m2 As Double = 0
        Dim code_t2 As Double = 0
        Dim code_t22 As Double = 0
        Dim code_goroh As Double = 0
        Dim code_zirgoroh As Double = 0
        Dim code_h As String = ""
        Dim code_mh As String = 0
        Dim code_h_m As String = ""
        Dim name_h_m As String = ""
        Dim r As Integer

        Dim t8 = objDbfunctions
        r = Val(t8.FunQry(" SELECT max(r) FROM  DaramadTax2  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & set_data.id_salmali.ToString() & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int32).ToString()) + 1

        Dim cmds As New SqlCommand()
        cmds.Connection = ClsFunction.setcon()
        cmds.CommandText = "insert into DaramadTax2(salmali,code_s,r,mab_bad,sharh_articl,code_a,code_sh,code_b,code_da,code_dy,code_g, code_k, code_m, code_t,code_t2, code_goroh, code_zirgoroh, code_h, code_mh, code_h_m, name_h_m,id_moshtari)values(@salmali,@code_s,@r,@mab_bad,@sharh_articl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_g, @code_k, @code_m, @code_t,@code_t2, @code_goroh, @code_zirgoroh, @code_h, @code_mh, @code_h_m, @name_h_m, @id_moshtari)"
        cmds.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())
        ' code_s is the raw TextBox1 text here, while SheetCommand uses Val of it; both name the
        ' same sheet for a plain numeric entry.
        cmds.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
        cmds.Parameters.AddWithValue("@r", r)
        cmds.Parameters.AddWithValue("@mab_bad", 0)

        If copysharhkoliSoratrize = False Then cmds.Parameters.AddWithValue("@sharh_articl", "") _
        Else cmds.Parameters.AddWithValue("@sharh_articl", Me.TextBox3.Text.Trim())
        cmds.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmds.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmds.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmds.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmds.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        cmds.Parameters.AddWithValue("@code_g", code_g2)
        cmds.Parameters.AddWithValue("@code_k", code_k2)
        cmds.Parameters.AddWithValue("@code_m", code_m2)
        cmds.Parameters.AddWithValue("@code_t", code_t2)
        cmds.Parameters.AddWithValue("@code_t2", code_t22)
        cmds.Parameters.AddWithValue("@code_goroh", code_goroh)
        cmds.Parameters.AddWithValue("@code_zirgoroh", code_zirgoroh)
        cmds.Parameters.AddWithValue("@code_h", code_h)
        cmds.Parameters.AddWithValue("@code_mh", code_mh)
        cmds.Parameters.AddWithValue("@code_h_m", code_h_m)
        cmds.Parameters.AddWithValue("@name_h_m", name_h_m)
        cmds.Parameters.AddWithValue("@id_moshtari", Val(Me.TextBoxX3.Text.Trim()))
        ' No error handling here, so a failed insert propagates out through insert.
        cmds.ExecuteNonQuery()
        db_show()

    End Sub

    ''' <summary>
    ''' Rewrites every editable header column from the form's fields and controls, but only when
    ''' TextBox1 still shows the sheet in id. Any database error is shown as a message and
    ''' swallowed.
    ''' </summary>
    Public Sub sabt1()
        Try
            If Val(TextBox1.Text) = id Then

                Dim cmd As New SqlCommand()
                cmd.Connection = ClsFunction.setcon()

                cmd.CommandText = " update DaramadTax1 set gv=@gv,zv=@zv,mv1=@mv1,mv2=@mv2,mv3=@mv3,arzieshafodeh=@arzieshafodeh,date_s=@date_s, code_g=@code_g, code_k=@code_k, code_m=@code_m, code_t=@code_t,code_t2=@code_t2,code_h=@code_h,sharh=@sharh,SumMAb=@SumMAb,id_moshtari=@id_moshtari,noe_kala=@noe_kala,noe_moamele=@noe_moamele,nam_moshtari=@nam_moshtari,RavwshTasviya=@RavwshTasviya,ShGarardad=@ShGarardad   where code_s=@where_code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                cmd.Parameters.AddWithValue("@where_code_s", TextBox1.Text)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@gv", gv)
                cmd.Parameters.AddWithValue("@zv", zv)
                cmd.Parameters.AddWithValue("@mv1", mv1)
                cmd.Parameters.AddWithValue("@mv2", mv2)
                cmd.Parameters.AddWithValue("@mv3", mv3)
                cmd.Parameters.AddWithValue("@arzieshafodeh", CheckBoxX1.Checked)
                cmd.Parameters.AddWithValue("@date_s", Trim(Me.TextBox2.Text))
                cmd.Parameters.AddWithValue("@code_g", g1)
                cmd.Parameters.AddWithValue("@code_k", k1)
                cmd.Parameters.AddWithValue("@code_m", m1)
                cmd.Parameters.AddWithValue("@code_t", t1)
                cmd.Parameters.AddWithValue("@code_t2", t2)
                cmd.Parameters.AddWithValue("@code_h", Me.TIdBank.Text.Trim())
                cmd.Parameters.AddWithValue("@sharh", Me.TextBox3.Text.Trim())
                ' Thousands separators are removed before Val, since Val stops at the first comma.
                ' "1,250,000" becomes 1250000 instead of 1.
                cmd.Parameters.AddWithValue("@SumMAb", Val(Replace(TextboxX_chekad4.Text, ",", "")))
                cmd.Parameters.AddWithValue("@id_moshtari", Val(Me.TextBoxX3.Text.Trim()))
                ' The combos' text, as insert stores it; an unselected combo gives "".
                cmd.Parameters.AddWithValue("@noe_kala", Me.ComboBox19.Text.Trim())
                cmd.Parameters.AddWithValue("@noe_moamele", Me.ComboBox1.Text.Trim())
                cmd.Parameters.AddWithValue("@nam_moshtari", Me.TextBoxX4.Text.Trim())
                ' Stored as the index, matching insert.
                cmd.Parameters.AddWithValue("@RavwshTasviya", Me.ComboBox2.SelectedIndex)
                cmd.Parameters.AddWithValue("@ShGarardad", Me.ShGarardad.Text.Trim())
                cmd.ExecuteNonQuery()

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Key handler for the description box: F1 picks a stored description, Enter saves the header
    ''' and moves into the grid, and Up moves back to TIdBank.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyCode = Keys.F1 Then
            ' noe is "2" only while the modal chooser is open and is cleared once it closes.
            Form_Entekhabe_Sharh.noe = "2"
            Form_Entekhabe_Sharh.ShowDialog()
            Form_Entekhabe_Sharh.noe = ""
        End If
        If e.KeyCode = Keys.Enter Then

            Dim t3 As New DataTable

            Dim t8 = objDbfunctions
            ' This check also counts noe='2', so it is stricter than the noe='1' check inside
            ' insert; the cleanup and description update below it do not run when this blocks.
            t3 = CType(t8.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable), DataTable)

            If t3.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1,
                                                       "حسابها بسته شده است",
                                                       "خطا ",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error,
                                                       MessageBoxDefaultButton.Button1,
                                                       MessageBoxOptions.RightAlign,
                                                       MsgBoxStyle.OkOnly)
                Exit Sub

            End If

            ' With the grid empty, lines in this scope whose sheet number has no DaramadTax1
            ' header are deleted first, such as a line left behind when insert's header write
            ' failed.
            If DataGridView1.Rows.Count < 1 Then
                Dim t2 = objDbfunctions
                t2.FunQry(" delete  from  DaramadTax2  where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_s not in (select code_s from  DaramadTax1 where  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and DaramadTax2.code_s=DaramadTax1.code_s ) ", ClsFunction.DataType.DataTable)
            End If


            ' The description update and the save go ahead only for the sheet this form created,
            ' or for a blank number while id is still 0. Otherwise the message reports the sheet
            ' as opened by another user.
            If Val(TextBox1.Text) = id Then
                Dim t1 = objDbfunctions
                ' The description is saved at once as Unicode text (N prefix), with apostrophes
                ' doubled because it is pasted into the SQL.
                t1.FunQry(" update DaramadTax1 set sharh=N'" & Replace(Trim(Me.TextBox3.Text), "'", "''") & "'  where code_s='" & Replace(Me.TextBox1.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If chek_date(Trim(TextBox2.Text)) = False Then
                    TextBox2.Focus()
                Else
                    ' insert runs only while the grid has no lines, so a later Enter on a sheet
                    ' with lines just rewrites the header through sabt1. Because insert fills
                    ' TextBox1 with the new number, sabt1 then finds it equal to id.
                    If DataGridView1.Rows.Count < 1 Then insert()
                    sabt1()

                    If (DataGridView1.Rows.Count > 0) Then
                        ' Marking the key handled stops Enter from acting further in the box.
                        ' Focus then lands on column 2 of the first line, which is the code_h
                        ' account cell in db_show's column order.
                        e.Handled = True
                        Me.ActiveControl = DataGridView1
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                    End If
                    DataGridView1.Focus()
                End If
            Else
                Pmsgbox.ShowMessage(1,
                         " برگه شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است",
                         "خطا ",
                         MessageBoxButtons.OK,
                         MessageBoxIcon.Error,
                         MessageBoxDefaultButton.Button1,
                         MessageBoxOptions.RightAlign,
                         MsgBoxStyle.OkOnly)
            End If

        End If

        ' Up moves focus back to TIdBank, whatever else the key did.
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TIdBank

    End Sub
#Region "sheet routines"

    ''' <summary>Sheet date check, as Form_sorataglam2.chek_date, over DaramadTax1.</summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        ' Delegates to SanadDateCheck.Check with this sheet's table, number, date box and the
        ' control date from Form_sanad_ha1a. A False result sends the Enter handler's focus back
        ' to TextBox2.
        Return SanadDateCheck.Check(date_s, "DaramadTax1", TextBox1.Text, TextBox2, Form_sanad_ha1a.TestControlDate())
    End Function

    ''' <summary>Next free sheet number in DaramadTax1.</summary>
    Public Function max_cod() As Integer
        ' Used both to number a new sheet and, after the insert, to recover that number by
        ' subtracting 1.
        Return SanadDateCheck.MaxCode("DaramadTax1")
    End Function

    ''' <summary>
    ''' Builds a command on a connection from ClsFunction.setcon, with the seven parameters that
    ''' SheetWhere names. The sheet number goes through Val, so blank or non-numeric text becomes 0.
    ''' </summary>
    Private Function SheetCommand(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Return cmd
    End Function

    ''' <summary>
    ''' Selects one sheet by number, fiscal year and the five set_data codes; any SQL joined with it
    ''' must be run through SheetCommand to get its parameters.
    ''' </summary>
    Private Const SheetWhere As String = " code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Runs a SheetCommand query and returns its rows, disposing the adapter after the fill.
    ''' </summary>
    Private Function SheetTable(ByVal sql As String) As DataTable
        Dim tb As New DataTable
        Using da As New SqlDataAdapter(SheetCommand(sql))
            da.Fill(tb)
        End Using
        Return tb
    End Function

    ''' <summary>
    ''' Shows the lines of sheet TextBox1 (DaramadTax2) in the grid's column order, the totals in
    ''' the amount boxes, and the voucher of the sheet (DaramadTax1.IdSanad) in t4; a sheet with a
    ''' voucher cannot have its header changed.
    ''' </summary>
    Public Sub db_show()
        Try
            ' ROW_NUMBER gives a 1-based display number in r order, so gaps in r left by deleted
            ' lines do not show. mab_kol is count times unit amount rounded to a whole number: 3 ×
            ' 12,500.4 = 37,501.2 gives 37501.
            Dim lines As DataTable = SheetTable("select *, ROW_NUMBER() OVER(ORDER BY r) AS Row, round(tadad*mab_bad,0) as mab_kol from DaramadTax2 where " & SheetWhere & " order by r")
            ' Detaching the source first and turning off generated columns keeps the designer's
            ' columns, which are then bound by position.
            DataGridView1.DataSource = Nothing
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = lines
            Dim names() As String = {"Row", "Entekhab", "code_h", "code_mh", "NameKala", "VahedKala", "sharh_articl", "tadad", "mab_bad", "mab_kol", "takhfif", "mab_khales", "mab_arzesh", "mab_pardakht", _
                                     "code_g", "code_k", "code_m", "code_t", "code_t2", "code_goroh", "code_zirgoroh", "r", "code_hp", "id_moshtari", "date_s", "code_ssanad", _
                                     "code_gP", "code_kP", "code_mP", "code_tP", "code_t2P", "RSanad", "noe_kala", "noe_moamele", "code_m1", "code_m2", "code_m3", "gv", "zv", "mv1", "mv2", "mv3"}
            ' Column n binds to names(n), so the designer's column order must match this list and
            ' sabt2's indexes (r is 21, gv to mv3 are 37 to 41). Columns beyond the list stay
            ' unbound.
            For n As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
                DataGridView1.Columns(n).DataPropertyName = names(n)
            Next
            Try
                ' CurrentRow is Nothing when the grid is empty, so clearing the selection is
                ' wrapped and its error ignored.
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            ' The totals go to the boxes beside their labels, as on Form_sorataglam2: amount
            ' (fensaro5), discount (2), net (1), value added (3), payable (4, saved as SumMAb) and count (6).
            Dim kol, takhfif, khales, arzesh, pardakht, tadad As Decimal
            ' Val over ToString turns DBNull into 0, so lines with empty amounts add nothing to
            ' the totals.
            For Each r As DataRow In lines.Rows
                kol += CDec(Val(r("mab_kol").ToString)) : takhfif += CDec(Val(r("takhfif").ToString))
                khales += CDec(Val(r("mab_khales").ToString)) : arzesh += CDec(Val(r("mab_arzesh").ToString))
                pardakht += CDec(Val(r("mab_pardakht").ToString)) : tadad += CDec(Val(r("tadad").ToString))
            Next
            ' Math.Round on Decimal rounds halves to even, so 2.5 shows as 2 and 3.5 as 4.
            TextboxX_fensaro5.Text = Math.Round(kol).ToString
            TextboxX_fensaro2.Text = Math.Round(takhfif).ToString
            TextboxX_fensaro1.Text = Math.Round(khales).ToString
            TextboxX_fensaro3.Text = Math.Round(arzesh).ToString
            TextboxX_fensaro4.Text = Math.Round(pardakht).ToString
            TextboxX_fensaro6.Text = Math.Round(tadad).ToString
            Dim head As DataTable = SheetTable("select IdSanad, RSanad from DaramadTax1 where " & SheetWhere)
            ' No header, an empty IdSanad, or one that reads as 0 (such as "0") all leave t4
            ' empty, meaning no voucher. Any other value locks the header controls below.
            t4.Text = If(head.Rows.Count > 0, head.Rows(0)("IdSanad").ToString.Trim, "")
            If Val(t4.Text) = 0 Then t4.Text = ""
            Dim locked As Boolean = t4.Text <> ""
            ' Only these header controls follow the lock; the grid keeps its own state.
            For Each c As Control In New Control() {TextBox2, TextBoxX4, TIdBank, ComboBox19, ComboBox1, TextBox3}
                c.Enabled = Not locked
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Writes the grid's current line back to DaramadTax2 (row r in cell 21), as Form_sorataglam2.sabt2.</summary>
    Public Sub sabt2()
        ' Nothing to save when no line is current.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        ' txt reads a cell by index as trimmed text, with Nothing and DBNull mapped to "". num
        ' strips commas and applies Val, so "12,500" gives 12500 and an empty cell gives 0.
        Dim txt = Function(i As Integer) If(c(i).Value Is Nothing OrElse IsDBNull(c(i).Value), "", c(i).Value.ToString.Trim)
        Dim num = Function(i As Integer) Val(txt(i).Replace(",", ""))
        ' The line is found by sheet and r; if no row has that r, the update changes nothing and
        ' raises no error.
        Dim cmd As SqlCommand = SheetCommand("update DaramadTax2 set gv=@gv,zv=@zv,mv1=@mv1,mv2=@mv2,mv3=@mv3,date_s=@date_s,Entekhab=@Entekhab,code_hp=@code_hp,code_gP=@code_gP,code_kP=@code_kP,code_mP=@code_mP,code_tP=@code_tP,code_t2P=@code_t2P," & _
            "code_h=@code_h,code_g=@code_g,code_k=@code_k,code_m=@code_m,code_t=@code_t,code_t2=@code_t2,code_mh=@code_mh,sharh_articl=@sharh_articl,tadad=@tadad,mab_bad=@mab_bad,code_h_m=@code_h_m,code_goroh=@code_goroh,code_zirgoroh=@code_zirgoroh," & _
            "NameKala=@NameKala,VahedKala=@VahedKala,takhfif=@takhfif,mab_khales=@mab_khales,mab_arzesh=@mab_arzesh,mab_pardakht=@mab_pardakht,id_moshtari=@id_moshtari,noe_kala=@noe_kala,noe_moamele=@noe_moamele,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3 " & _
            "where " & SheetWhere & " and r=@r")
        With cmd.Parameters
            .AddWithValue("@r", num(21)) : .AddWithValue("@gv", num(37)) : .AddWithValue("@zv", num(38)) : .AddWithValue("@mv1", num(39)) : .AddWithValue("@mv2", num(40)) : .AddWithValue("@mv3", num(41))
            ' Option Compare Text makes this test case-insensitive, so "true" also counts as
            ' selected.
            .AddWithValue("@date_s", txt(24)) : .AddWithValue("@Entekhab", txt(1) = "True" Or txt(1) = "1")
            .AddWithValue("@code_hp", txt(22)) : .AddWithValue("@code_gP", num(26)) : .AddWithValue("@code_kP", num(27)) : .AddWithValue("@code_mP", num(28)) : .AddWithValue("@code_tP", num(29)) : .AddWithValue("@code_t2P", num(30))
            .AddWithValue("@code_h", txt(2)) : .AddWithValue("@code_g", num(14)) : .AddWithValue("@code_k", num(15)) : .AddWithValue("@code_m", num(16)) : .AddWithValue("@code_t", num(17)) : .AddWithValue("@code_t2", num(18))
            .AddWithValue("@code_mh", txt(3)) : .AddWithValue("@sharh_articl", txt(6)) : .AddWithValue("@tadad", num(7)) : .AddWithValue("@mab_bad", num(8))
            ' The combined key is code_h followed by code_mh as text, so "101" and "7" give
            ' "1017". It is empty when code_h is empty.
            .AddWithValue("@code_h_m", If(txt(2) <> "", txt(2) & txt(3), ""))
            .AddWithValue("@code_goroh", num(19)) : .AddWithValue("@code_zirgoroh", num(20)) : .AddWithValue("@NameKala", txt(4)) : .AddWithValue("@VahedKala", txt(5))
            .AddWithValue("@takhfif", num(10)) : .AddWithValue("@mab_khales", num(11)) : .AddWithValue("@mab_arzesh", num(12)) : .AddWithValue("@mab_pardakht", num(13))
            ' Customer and the two combo values come from the header controls, not from the line,
            ' so each saved line takes the header's current values.
            .AddWithValue("@id_moshtari", Val(TextBoxX3.Text.Trim)) : .AddWithValue("@noe_kala", ComboBox19.Text.Trim) : .AddWithValue("@noe_moamele", ComboBox1.Text.Trim)
            .AddWithValue("@code_m1", num(34)) : .AddWithValue("@code_m2", num(35)) : .AddWithValue("@code_m3", num(36))
        End With
        ' Errors are not caught here and reach the caller.
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Drops the empty lines (no amount or no account) of the sheet this form created, and the header when no line is left.</summary>
    Private Sub del_k()
        ' Acts only on the sheet this form created.
        If Val(TextBox1.Text) <> id Then Exit Sub
        ' A line counts as empty when its unit amount or count is 0, or its account code_h is '0',
        ' NULL or blank. NULL amounts do not match "=0", so those lines are kept.
        SheetCommand("delete from DaramadTax2 where " & SheetWhere & " and (mab_bad=0 or tadad=0 or code_h='0' or code_h is null or code_h='')").ExecuteNonQuery()
        ' The header goes only when no line is left. A sheet with lines r=1 (amount 0) and r=2
        ' (filled) loses r=1 and keeps its header.
        SheetCommand("delete from DaramadTax1 where " & SheetWhere & " and code_s not in (select code_s from DaramadTax2 where " & SheetWhere & ")").ExecuteNonQuery()
    End Sub

    ''' <summary>Deletes sheet TextBox1 (header and lines) after confirmation; a sheet with a voucher must be returned first (b_sabt).</summary>
    Private Sub del()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' A sheet with a voucher in t4 is refused before the confirmation is asked.
        If Trim(t4.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " سند خورده است، لطفا ابتدا آن را برگشت دهید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه شماره " & TextBox1.Text & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        ' Lines are removed before the header, both by the Val of the sheet number. TextBox1 is
        ' then cleared, and db_show reloads for sheet number 0.
        SheetCommand("delete from DaramadTax2 where " & SheetWhere).ExecuteNonQuery()
        SheetCommand("delete from DaramadTax1 where " & SheetWhere).ExecuteNonQuery()
        TextBox1.Text = ""
        db_show()
    End Sub

    ''' <summary>
    ''' Returns the sheet's voucher (t4): refused when accounts are closed, the voucher is open by
    ''' another user or already posted; else its lines (noe_atf 'درآمد پایانه', sh_atf = sheet) are
    ''' removed and the sheet is marked as without voucher.
    ''' </summary>
    Private Sub b_sabt()
        ' The checks run in order: voucher present, accounts open, voucher not held open by a
        ' user, voucher not posted, then the user's confirmation.
        If Trim(t4.Text) = "" Then
            Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Same closed-accounts rule as the Enter handler: any sanad row with noe 1 or 2 in this
        ' scope blocks the return.
        If SheetTable("select code_s from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy").Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The lock table is read on the setconsys connection, so the scope parameters are copied
        ' from an unused SheetCommand. @code is the voucher number.
        Dim open As New SqlCommand("select NameKarbar from FrmFlagShow where FrmName='Form_sanad_h' and code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setconsys())
        For Each p As SqlParameter In SheetCommand("").Parameters
            open.Parameters.AddWithValue(p.ParameterName, p.Value)
        Next
        open.Parameters.AddWithValue("@code", Val(t4.Text))
        Dim who As New DataTable
        Using da As New SqlDataAdapter(open)
            da.Fill(who)
        End Using
        ' The first lock row names the user holding the voucher open.
        If who.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " سند شماره " & t4.Text & " توسط کاربر " & who.Rows(0)(0).ToString.Trim & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim voucher As SqlCommand = SheetCommand("select sabt_m from sanad1 where code_s=@sanad and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        voucher.Parameters.AddWithValue("@sanad", Val(t4.Text))
        Dim v As New DataTable
        Using da As New SqlDataAdapter(voucher)
            da.Fill(v)
        End Using
        ' sabt_m reading "True" means the voucher is posted and must be returned first. No row, or
        ' any other value, lets the return proceed.
        If v.Rows.Count > 0 AndAlso v.Rows(0)(0).ToString = "True" Then
            Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        ' One batch removes only this voucher's sanad2 lines tagged with this sheet number and the
        ' noe_atf text. It also clears the header's IdSanad and RSanad and zeroes RSanad and
        ' code_ssanad on every line of the sheet.
        Dim cmd As SqlCommand = SheetCommand("delete from sanad2 where code_s=@sanad and sh_atf=@sh_atf and noe_atf=N'درآمد پایانه' and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy; " & _
                                             "update DaramadTax1 set IdSanad='', RSanad=0 where " & SheetWhere & "; update DaramadTax2 set RSanad=0, code_ssanad=0 where " & SheetWhere)
        cmd.Parameters.AddWithValue("@sanad", Val(t4.Text))
        ' sh_atf is matched against the trimmed sheet number text.
        cmd.Parameters.AddWithValue("@sh_atf", Trim(TextBox1.Text))
        cmd.ExecuteNonQuery()
        ' With t4 empty, db_show re-enables the header controls.
        t4.Text = ""
        RSanad = 0
        db_show()
    End Sub

    ''' <summary>
    ''' Itemised statement (صورت ریز اقلام) of sheet TextBox1: the village, header and lines go into
    ''' DataSetSoratRiz and the report viewer shows them.
    ''' </summary>
    Private Sub print()
        ' Nothing to print without a sheet number.
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Dim ds As New DataSetSoratRiz
        ' Each table is filled from its own query, and a failed fill is ignored, so the report
        ' still opens with whatever tables loaded.
        Dim fill = Sub(table As String, sql As String)
                       Using da As New SqlDataAdapter(SheetCommand(sql))
                           Try
                               da.Fill(ds.Tables(table))
                           Catch ex As Exception
                           End Try
                       End Using
                   End Sub
        ' The dehyari row is chosen by the five scope codes only, without sheet number or year.
        fill("dehyari", "select * from dehyari where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        fill("sorataglam1", "select * from DaramadTax1 where " & SheetWhere)
        fill("sorataglam2", "select * from DaramadTax2 where " & SheetWhere & " order by r")
        ' The report document takes the filled dataset as its source and is shown as a modal
        ' dialog in Form_gozaresh's viewer.
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt.SetDataSource(ds)
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub

#End Region

End Class
