' Edits a two-table record: a header row in SoratAglam1 and numbered line rows in SoratAglam2,
' both filtered by salmali and the five set_data codes code_a, code_sh, code_b, code_da and
' code_dy. Pressing Enter in TextBox3 drives the flow. It refuses to save when a matching sanad
' row exists, clears orphaned line rows and updates the header text. Then, if the number in
' TextBox1 equals the field id, it calls insert when the grid is empty and calls sabt1 to rewrite
' the header. insert either creates a fresh header with its first line row or, when the header
' already exists, hands over to insert1 to append another line row. The public integer fields and
' the form's text boxes and combo boxes are the shared state these methods copy into the header.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports calriro.mycontrol

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextBox2 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextBox1 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxX4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextboxX_fensaro4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CheckBoxX1 As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' Number of the sheet this form may write to. insert sets it from max_cod() when TextBox1 is
    ''' blank and puts it back to 0 if the header insert fails. Val of a blank box is 0, so an empty
    ''' TextBox1 matches the starting value 0, and the Enter handler and sabt1 go ahead for a new
    ''' sheet.
    ''' </summary>
    Dim id As Integer
    ''' <summary>
    ''' When True, new line rows copy the trimmed TextBox3 text into sharh_articl; when False they
    ''' get an empty string. Both insert and insert1 read it.
    ''' </summary>
    Dim copysharhkoliSoratrize As Boolean


    ''' <summary>
    ''' Copied as they stand into the header columns code_g, code_k, code_m, code_t, code_t2, gv,
    ''' zv, mv1, mv2 and mv3 by both insert and sabt1.
    ''' </summary>
    Public g1, k1, m1, t1, t2, gv, zv, mv1, mv2, mv3, noe As Integer
    ''' <summary>
    ''' Reset to 0 at the start of insert and insert1.
    ''' </summary>
    Public tager_shomare As Integer

    ''' <summary>
    ''' Creates a new sheet or, when a header already exists for TextBox1's number, adds a line to
    ''' it. The checks run in order: a sanad row with noe '1' in the current scope blocks
    ''' everything, then a blank TNameBank, then the header lookup chooses between a fresh sheet and
    ''' insert1.
    ''' </summary>
    Private Function insert() As Boolean

        tager_shomare = 0
        ' Any sanad row with noe '1' for this salmali and code set stops the insert before
        ' anything is written.
        Dim dt As DataTable = objDbfunctions.FunQry("select  * from  sanad where  noe='1'  AND salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ShowMessage(MessageTyp.MsgError, " حسابهای موقت بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        ' A blank TNameBank halts here and moves focus to TIdBank so the user can pick one.
        If TNameBank.Text.Trim = "" Then
            ShowMessage(MessageTyp.MsgError, "لطفا محل پرداخت را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TIdBank.Focus()
            Exit Function
        End If


        Dim d1 As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        d1.SelectCommand = New SqlCommand
        d1.SelectCommand.Connection = ClsFunction.setcon()
        ' Looks for an existing header with TextBox1's number inside the same scope. A match means
        ' the sheet exists, so insert1 appends a line row and this method returns without touching
        ' SoratAglam1.
        d1.SelectCommand.CommandText = "SELECT code_s FROM  SoratAglam1  where code_s=@code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        d1.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        d1.SelectCommand.CommandType = CommandType.Text
        d1.Fill(ds, "sanad50")
        If ds.Tables("sanad50").Rows.Count >= 1 Then
            insert1()
            Exit Function
        End If

        Dim ins1 As New SqlClient.SqlCommand

        ins1.Connection = ClsFunction.setcon()
        ' The first line row is written before the header, with r fixed at 1 and mab_bad and
        ' takhfif at 0.
        ins1.CommandText = "insert into SoratAglam2(salmali,code_s,r,mab_bad,code_a,code_sh,code_b,code_da,code_dy,sharh_articl,id_moshtari,takhfif)values(@salmali,@code_s,@r,@mab_bad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sharh_articl,@id_moshtari,@takhfif)"
        ins1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
        ' A blank TextBox1 takes its number from max_cod(). Otherwise Val reads the leading
        ' digits, so '12a' gives 12.
        If Trim(TextBox1.Text) = "" Then ins1.Parameters.AddWithValue("@code_s", max_cod()) Else ins1.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
        ins1.Parameters.AddWithValue("@r", 1)
        ins1.Parameters.AddWithValue("@mab_bad", 0)
        ins1.Parameters.AddWithValue("@code_a", set_data.code_a)
        ins1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        ins1.Parameters.AddWithValue("@code_b", set_data.code_b)
        ins1.Parameters.AddWithValue("@code_da", set_data.code_da)
        ins1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ins1.Parameters.AddWithValue("@id_moshtari", Val(TextBoxX3.Text))
        ins1.Parameters.AddWithValue("@takhfif", 0)
        If Not copysharhkoliSoratrize Then
            ins1.Parameters.AddWithValue("@sharh_articl", "")
        Else
            ins1.Parameters.AddWithValue("@sharh_articl", TextBox3.Text.Trim)
        End If
        ' If this line row fails, nothing has been written yet, so the method stops before the
        ' header insert.
        Try ' insert command in the try block.
            ins1.ExecuteNonQuery()
        Catch ex As Exception
            ShowMessage(MessageTyp.MsgError, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End Try
        Dim ins As New SqlClient.SqlCommand

        ins.Connection = ClsFunction.setcon()
        ' The header row carries the form's current fields plus the public integer fields;
        ' arzieshafodeh comes from CheckBoxX1's checked state.
        ins.CommandText = "insert into SoratAglam1(arzieshafodeh,salmali,code_s,date_s,sharh,code_a,code_sh,code_b,code_da,code_dy,code_h, code_g, code_k, code_m, code_t,code_t2,id_moshtari,noe_kala,noe_moamele,nam_moshtari,gv,zv,mv1,mv2,mv3)values(@arzieshafodeh,@salmali,@code_s,@date_s,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_h, @code_g, @code_k, @code_m, @code_t,@code_t2,@id_moshtari,@noe_kala,@noe_moamele,@nam_moshtari,@gv,@zv,@mv1,@mv2,@mv3)"
        ins.Parameters.AddWithValue("@arzieshafodeh", Me.CheckBoxX1.Checked)
        ins.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
        ' max_cod() is called here and again for id, each time as a separate call. The line row,
        ' the header and id therefore all rely on it giving the same value each time.
        If Trim(TextBox1.Text) = "" Then
            ins.Parameters.AddWithValue("@code_s", max_cod())
            id = max_cod()
        Else
            ins.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
        End If
        ins.Parameters.AddWithValue("@date_s", TextBox2.Text)
        ins.Parameters.AddWithValue("@sharh", TextBox3.Text)
        ins.Parameters.AddWithValue("@code_a", set_data.code_a)
        ins.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        ins.Parameters.AddWithValue("@code_b", set_data.code_b)
        ins.Parameters.AddWithValue("@code_da", set_data.code_da)
        ins.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ins.Parameters.AddWithValue("@code_h", TIdBank.Text.Trim)
        ins.Parameters.AddWithValue("@code_g", g1)
        ins.Parameters.AddWithValue("@code_k", k1)
        ins.Parameters.AddWithValue("@code_m", m1)
        ins.Parameters.AddWithValue("@code_t", t1)
        ins.Parameters.AddWithValue("@code_t2", t2)
        ins.Parameters.AddWithValue("@id_moshtari", Val(TextBoxX3.Text.Trim))
        ins.Parameters.AddWithValue("@noe_kala", ComboBox19.Text.Trim)
        ins.Parameters.AddWithValue("@noe_moamele", ComboBox1.Text.Trim)
        ins.Parameters.AddWithValue("@nam_moshtari", TextBoxX4.Text.Trim)

        ins.Parameters.AddWithValue("@gv", gv)
        ins.Parameters.AddWithValue("@zv", zv)
        ins.Parameters.AddWithValue("@mv1", mv1)
        ins.Parameters.AddWithValue("@mv2", mv2)
        ins.Parameters.AddWithValue("@mv3", mv3)
        Try ' insert command in the try block.
            ins.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the line row written above stays in SoratAglam2 without a header; the
            ' Enter handler's cleanup removes such rows while the grid is empty. id goes back to 0
            ' only for an automatically numbered sheet.
            If Trim(TextBox1.Text) = "" Then id = 0
            ShowMessage(MessageTyp.MsgError, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End Try


        ' For a new sheet TextBox1 shows max_cod() minus 1, for example 7 when max_cod() now
        ' returns 8. An existing number instead refreshes the view through db_show.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Clear()

            TextBox1.Text = max_cod() - 1
        Else : db_show()
        End If
    End Function

    ''' <summary>
    ''' Appends one more line row to the sheet numbered in TextBox1, with every code column zero or
    ''' empty, then calls db_show. No Try block surrounds its queries, so a database error reaches
    ''' the caller.
    ''' </summary>
    Private Sub insert1()
        tager_shomare = 0
        Dim code_g As Double = 0
        Dim code_k As Double = 0
        Dim code_m As Double = 0
        Dim code_t As Double = 0
        Dim code_t2 As Double = 0
        Dim goroh As Double = 0
        Dim zirgoroh As Double = 0
        Dim ch As String = ""
        ' chm is a String, so the 0 is stored as the text '0' for code_mh.
        Dim chm As String = 0
        Dim dh As String = ""
        Dim name As String = ""
        Dim maxr As New SqlClient.SqlCommand
        maxr.Connection = ClsFunction.setcon()
        maxr.CommandText = " SELECT max(r) FROM  SoratAglam2  where code_s=@code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        maxr.CommandType = CommandType.Text
        maxr.Parameters.AddWithValue("@code_s", TextBox1.Text)
        ' MAX(r) gives DBNull when the sheet has no line rows. Convert.ToString turns that into an
        ' empty string and Val turns it into 0, so the first row becomes 1. With rows 1 to 3
        ' present, radif is 4.
        Dim radif As Integer = Val(Convert.ToString(maxr.ExecuteScalar())) + 1

        Dim ins As New SqlClient.SqlCommand
        ins.Connection = ClsFunction.setcon()
        ins.CommandText = "insert into SoratAglam2(salmali,code_s,r,mab_bad,sharh_articl,code_a,code_sh,code_b,code_da,code_dy,code_g, code_k, code_m, code_t,code_t2, code_goroh, code_zirgoroh, code_h, code_mh, code_h_m, name_h_m,id_moshtari)values(@salmali,@code_s,@r,@mab_bad,@sharh_articl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_g, @code_k, @code_m, @code_t,@code_t2, @code_goroh, @code_zirgoroh, @code_h, @code_mh, @code_h_m, @name_h_m, @id_moshtari)"
        ins.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
        ins.Parameters.AddWithValue("@code_s", TextBox1.Text)
        ins.Parameters.AddWithValue("@r", radif)
        ins.Parameters.AddWithValue("@mab_bad", 0)
        If Not copysharhkoliSoratrize Then
            ins.Parameters.AddWithValue("@sharh_articl", "")
        Else
            ins.Parameters.AddWithValue("@sharh_articl", TextBox3.Text.Trim)
        End If
        ins.Parameters.AddWithValue("@code_a", set_data.code_a)
        ins.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        ins.Parameters.AddWithValue("@code_b", set_data.code_b)
        ins.Parameters.AddWithValue("@code_da", set_data.code_da)
        ins.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ins.Parameters.AddWithValue("@code_g", code_g)
        ins.Parameters.AddWithValue("@code_k", code_k)
        ins.Parameters.AddWithValue("@code_m", code_m)
        ins.Parameters.AddWithValue("@code_t", code_t)
        ins.Parameters.AddWithValue("@code_t2", code_t2)
        ins.Parameters.AddWithValue("@code_goroh", goroh)
        ins.Parameters.AddWithValue("@code_zirgoroh", zirgoroh)
        ins.Parameters.AddWithValue("@code_h", ch)
        ins.Parameters.AddWithValue("@code_mh", chm)
        ins.Parameters.AddWithValue("@code_h_m", dh)
        ins.Parameters.AddWithValue("@name_h_m", name)
        ins.Parameters.AddWithValue("@id_moshtari", Val(TextBoxX3.Text.Trim))
        ins.ExecuteNonQuery()
        db_show()
    End Sub


    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens the description picker with noe set to '2'. ShowDialog blocks until the
            ' picker closes, so noe is cleared only afterwards. Enter saves the sheet and Up moves
            ' to TIdBank.
            Form_Entekhabe_Sharh.noe = "2"
            Form_Entekhabe_Sharh.ShowDialog()
            Form_Entekhabe_Sharh.noe = ""
        ElseIf e.KeyCode = Keys.Enter Then
            Dim dt2 As New DataTable
            ' This check is wider than the one in insert: a sanad row with noe '1' or '2' in the
            ' scope blocks saving.
            dt2 = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                ShowMessage(MessageTyp.MsgError, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' With an empty grid, line rows in the scope whose code_s has no header row are
            ' deleted. One example is a row left when insert wrote the line row but the header
            ' insert then failed.
            If DataGridView1.Rows.Count < 1 Then

                objDbfunctions.FunQry(" delete  from  SoratAglam2  where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "' " & _
          " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_s " & _
          "not in (select code_s from  SoratAglam1 where  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and SoratAglam2.code_s=SoratAglam1.code_s ) ",
                ClsFunction.DataType.DataTable)

            End If


            Dim upd As New SqlClient.SqlCommand
            upd.Connection = ClsFunction.setcon()
            ' Writes the trimmed description to the header first. For a number with no header yet
            ' this updates no rows, and insert later stores TextBox3 as the header text instead.
            upd.CommandText = " update SoratAglam1 set sharh=@sharh  where code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "' " & _
         " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            upd.CommandType = CommandType.Text
            upd.Parameters.AddWithValue("@sharh", Trim(Me.TextBox3.Text))
            upd.Parameters.AddWithValue("@code_s", TextBox1.Text)
            Try
                upd.ExecuteNonQuery()
            Catch ex As Exception
                ShowMessage(MessageTyp.MsgError, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Only the sheet whose number equals id is saved; any other number shows an error
            ' naming that number and writes nothing further.
            If Val(TextBox1.Text) = id Then
                ' An invalid date from chek_date returns focus to TextBox2 and stops before any
                ' insert.
                If chek_date(Trim(TextBox2.Text)) = False Then TextBox2.Focus() : Exit Sub
                ' An empty grid means no line rows are shown, so insert runs to create the sheet
                ' or add its first line. sabt1 then rewrites the header with the current field
                ' values.
                If DataGridView1.Rows.Count < 1 Then insert()
                sabt1()

                If DataGridView1.Rows.Count > 0 Then
                    ' Marking the key handled keeps Enter from also acting on the grid. The cursor
                    ' lands on the third cell of the first row.
                    e.Handled = True
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                End If
                DataGridView1.Focus()
            Else
                ShowMessage(MessageTyp.MsgError, " برگه شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        ElseIf e.KeyCode = Keys.Up Then
            Me.ActiveControl = TIdBank
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the header row for TextBox1's number with every editable field, but only when
    ''' that number equals id. Any database error is shown in a message and not rethrown.
    ''' </summary>
    Sub sabt1()

        Try
            If Val(TextBox1.Text) = id Then
                Dim rec1 As New SqlClient.SqlCommand

                rec1.Connection = ClsFunction.setcon()
                rec1.CommandText = " update SoratAglam1 set gv=@gv,zv=@zv,mv1=@mv1,mv2=@mv2,mv3=@mv3,arzieshafodeh=@arzieshafodeh,date_s=@date_s, code_g=@code_g, code_k=@code_k, code_m=@code_m, code_t=@code_t,code_t2=@code_t2,code_h=@code_h,sharh=@sharh,SumMAb=@SumMAb,id_moshtari=@id_moshtari,noe_kala=@noe_kala,noe_moamele=@noe_moamele,nam_moshtari=@nam_moshtari   where code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "' " & _
           " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                rec1.CommandType = CommandType.Text
                rec1.Parameters.AddWithValue("@code_s", TextBox1.Text)
                rec1.Parameters.AddWithValue("@gv", gv)
                rec1.Parameters.AddWithValue("@zv", zv)
                rec1.Parameters.AddWithValue("@mv1", mv1)
                rec1.Parameters.AddWithValue("@mv2", mv2)
                rec1.Parameters.AddWithValue("@mv3", mv3)
                rec1.Parameters.AddWithValue("@arzieshafodeh", Me.CheckBoxX1.Checked)
                rec1.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))
                rec1.Parameters.AddWithValue("@code_g", g1)
                rec1.Parameters.AddWithValue("@code_k", k1)
                rec1.Parameters.AddWithValue("@code_m", m1)
                rec1.Parameters.AddWithValue("@code_t", t1)
                rec1.Parameters.AddWithValue("@code_t2", t2)
                rec1.Parameters.AddWithValue("@code_h", TIdBank.Text.Trim)
                rec1.Parameters.AddWithValue("@sharh", TextBox3.Text.Trim)
                ' SumMAb strips thousands separators before Val, so '1,250,000' is stored as
                ' 1250000. Without the Replace, Val would stop at the first comma and give 1.
                rec1.Parameters.AddWithValue("@SumMAb", Val(Replace(TextboxX_fensaro4.Text, ",", "")))
                rec1.Parameters.AddWithValue("@id_moshtari", Val(TextBoxX3.Text.Trim))
                rec1.Parameters.AddWithValue("@noe_kala", ComboBox19.Text.Trim)
                rec1.Parameters.AddWithValue("@noe_moamele", ComboBox1.Text.Trim)
                rec1.Parameters.AddWithValue("@nam_moshtari", TextBoxX4.Text.Trim)
                rec1.ExecuteNonQuery()


            End If

        Catch ex As Exception
            ShowMessage(MessageTyp.MsgError, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
