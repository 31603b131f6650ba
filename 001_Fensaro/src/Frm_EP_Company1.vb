' Saves a company record from this form: the toolbar save click runs sabt, which validates, asks
' for confirmation, then inserts or updates the company row in shercat on the system connection.
' For a new company it also copies empty template data and log files into a folder named by t2,
' attaches them to the server under a fixed name and renames that database to the t2 text. After
' the company row it writes the matching Address_shercat row from the address form's fields. It
' then stores the logo in the all-zero dehyari row on the other connection, refreshes the list and
' clears the inputs.
Partial Public Class Frm_EP_Company1
    Inherits Frm_paye

    ''' <summary>
    ''' Set to False at the end of each completed save; nothing shown here sets it True.
    ''' </summary>
    Dim edit_mode As Boolean

    ''' <summary>
    ''' Copied unchanged into the code_a, code_sh and code_dy columns on both insert and update;
    ''' this form never assigns them, so they hold whatever other code put there.
    ''' </summary>
    Public code_a, code_sh, code_dy As String

    ''' <summary>
    ''' These four fields are written to shercat only by the update branch (KilidOmomi is added as a
    ''' parameter in both branches) and are cleared after every save.
    ''' </summary>
    Friend WithEvents KilidKhososi As fensaro.TextboxX_fensaroAll
    Friend WithEvents ShenaseMaliyati As fensaro.TextboxX_fensaroAll
    Friend WithEvents NameLatin As fensaro.TextboxX_fensaroAll
    Friend WithEvents KilidOmomi As fensaro.TextboxX_fensaroAll

    Private Sub sabt()


        ' The guards run in order: a disabled save button ends silently, then validation, then the
        ' yes/no prompt, then validation again; only when all pass does the else branch write
        ' anything.
        If Not Me.SaveToolStripButton.Enabled Then

        ElseIf Not sabt_eror() Then


        ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then

            Exit Sub

        ElseIf Not sabt_eror() Then


        Else

            ' An open failure is swallowed, so the commands below would then run against a closed
            ' connection.
            If set_data.con_Sys.State = ConnectionState.Closed Then
                Try
                    set_data.con_Sys.Open()
                Catch ex As Exception

                End Try
            End If
            ' This id is computed before the existence check, but only a new company's rows use it.
            Dim max_id As Integer = max_code()
            Dim dt_mojod As New DataTable
            ' An empty result for the id typed in t0 means a new company; Val turns blank or
            ' non-numeric text into 0, so an empty t0 looks up id 0.
            dt_mojod = objDbfunctions.FunQry_Sys("select name from shercat  where id= '" & Val(t0.Text) & "' ", ClsFunction.DataType.DataTable)

            Dim sabt_listbox As New SqlClient.SqlCommand

            sabt_listbox.Connection = set_data.con_Sys

            If dt_mojod.Rows.Count < 1 Then
                Dim maxeshkhas As New DataTable
                maxeshkhas = objDbfunctions.FunQry_Sys("select name from shercat  ", ClsFunction.DataType.DataTable)

                If maxeshkhas.Rows.Count = Val(Frm_tanzimatFensaro1.t2.Text) And Val(Frm_tanzimatFensaro1.t2.Text) > 0 Then
                End If
                ' The insert names no NameLatin, ShenaseMaliyati, KilidKhososi or KilidOmomi
                ' columns, so those are stored only through a later update.
                sabt_listbox.CommandText = " insert into shercat( id, name, noe_farei, noe_shakhs, sh_sabt, sh_mali, sh_egtasadi, sharh_faliat, database_name, arm, flag, sabt,pishfarz,code_a, code_sh, code_dy)values( @id, @name, @noe_farei, @noe_shakhs, @sh_sabt, @sh_mali, @sh_egtasadi, @sharh_faliat, @database_name, @arm, @flag, @sabt,@pishfarz,@code_a, @code_sh, @code_dy)"

                sabt_listbox.Parameters.AddWithValue("@id", max_id)

                Try
                    ' The new database's folder is the trimmed t2 text under Frm_vorod.buffer plus
                    ' \Data, e.g. Data\Shop1; errors from creating it and copying the template
                    ' files are ignored, so a failure here shows up only when the attach below
                    ' fails.
                    System.IO.Directory.CreateDirectory(Frm_vorod.buffer & "\Data\" & t2.Text.Trim)
                Catch ex As Exception

                End Try

                Try
                    System.IO.File.Copy(Frm_vorod.buffer & "\data\DataEmpty\FENSARO_Data.mdf", Frm_vorod.buffer & "\Data\" & t2.Text.Trim & "\FENSARO_Data.mdf")
                Catch ex As Exception

                End Try
                Try
                    System.IO.File.Copy(Frm_vorod.buffer & "\data\DataEmpty\FENSARO_Log.ldf", Frm_vorod.buffer & "\Data\" & t2.Text.Trim & "\FENSARO_Log.ldf")
                Catch ex As Exception

                End Try

                Dim con2 As New SqlClient.SqlConnection
                Dim buffer As String
                Try
                    Try
                        ' A separate connection to the server named by Frm_vorod.sting1 is used
                        ' for attach and rename; if it cannot open, the sub exits before any
                        ' shercat row is inserted, leaving the copied files in place.
                        con2.ConnectionString = "server=" & Frm_vorod.sting1 & " ;integrated security=true "
                        con2.Open()
                    Catch ex As Exception
                        Exit Sub
                    End Try

                    buffer = Frm_vorod.buffer
                    Dim Bakup_restore As New SqlClient.SqlCommand
                    ' Attaches the copied files under the fixed name FENSAROAllEmpaty; single
                    ' quotes in the folder name are doubled so the file paths stay valid string
                    ' literals.
                    Bakup_restore.CommandText = " USE [master];  CREATE DATABASE [FENSAROAllEmpaty] ON  ( FILENAME ='" & Frm_vorod.buffer & "\Data\" & t2.Text.Trim.Replace("'", "''") & "\FENSARO_Data.mdf'),  ( FILENAME ='" & Frm_vorod.buffer & "\Data\" & t2.Text.Trim.Replace("'", "''") & "\FENSARO_Log.ldf') FOR ATTACH  "

                    Bakup_restore.Connection = con2
                    Bakup_restore.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        ' On attach failure the cleanup drops a database named by t2, deletes the
                        ' folder's files and then the folder, each step ignoring its own error,
                        ' and leaves without writing the company row.
                        objDbfunctions.FunQry_Sys("DROP DATABASE [" & Trim(t2.Text).Replace("]", "]]") & "]", ClsFunction.DataType.DataTable)
                    Catch ex2 As Exception

                    End Try
                    Dim Directory_name = Frm_vorod.buffer & "\Data\" & t2.Text.Trim & "\*.*"
                    Try
                        Kill(Directory_name)
                    Catch ex2 As Exception

                    End Try
                    Try
                        System.IO.Directory.Delete(Frm_vorod.buffer & "\Data\" & t2.Text.Trim)
                    Catch ex2 As Exception

                    End Try
                    Pmsgbox.ShowMessage(1, "خطا در ایجاد دیتابیس", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Sub
                End Try
                Try
                    ' A closing bracket in the name is doubled so the name stays one bracketed
                    ' identifier. The rename runs on the connection the attach used.
                    Call New SqlClient.SqlCommand("USE master;   ALTER DATABASE FENSAROAllEmpaty   Modify Name = [" & t2.Text.Trim.Replace("]", "]]") & "] ;    ", con2).ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Try
                    con2.Close()
                Catch ex As Exception

                End Try

            Else
                ' The update is keyed on the t0 id and, unlike the insert, also writes the four
                ' extra text fields while leaving database_name unchanged.
                sabt_listbox.CommandText = " update  shercat set  NameLatin=@NameLatin,ShenaseMaliyati=@ShenaseMaliyati,KilidKhososi=@KilidKhososi,name=@name, noe_farei=@noe_farei, noe_shakhs=@noe_shakhs, sh_sabt=@sh_sabt, sh_mali=@sh_mali, sh_egtasadi=@sh_egtasadi, sharh_faliat=@sharh_faliat, arm=@arm, flag=@flag, sabt=@sabt,pishfarz=@pishfarz,code_a=@code_a, code_sh=@code_sh, code_dy=@code_dy,KilidOmomi=@KilidOmomi where id= '" & Val(t0.Text) & "' "
                sabt_listbox.Parameters.AddWithValue("@NameLatin", Trim(NameLatin.Text))
                sabt_listbox.Parameters.AddWithValue("@ShenaseMaliyati", Trim(ShenaseMaliyati.Text))
                sabt_listbox.Parameters.AddWithValue("@KilidKhososi", Trim(KilidKhososi.Text))
            End If
            sabt_listbox.Parameters.AddWithValue("@name", Trim(t1.Text))
            sabt_listbox.Parameters.AddWithValue("@noe_farei", Trim(c2.Text))
            sabt_listbox.Parameters.AddWithValue("@noe_shakhs", Trim(c1.Text))

            sabt_listbox.Parameters.AddWithValue("@sh_sabt", Trim(t3.Text))
            sabt_listbox.Parameters.AddWithValue("@sh_mali", Trim(t4.Text))
            sabt_listbox.Parameters.AddWithValue("@sh_egtasadi", Trim(t5.Text))
            sabt_listbox.Parameters.AddWithValue("@sharh_faliat", Trim(t6.Text))
            sabt_listbox.Parameters.AddWithValue("@database_name", Trim(t2.Text))




            ' The logo is serialized in its own format; with no image the save throws, the error
            ' is ignored and the stream stays empty, giving an empty byte array.
            Dim ms As New System.IO.MemoryStream()
            Try
                PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Catch ex As Exception

            End Try
            Dim arm As Byte() = ms.GetBuffer()
            ms.Close()
            sabt_listbox.Parameters.AddWithValue("@arm", arm)
            sabt_listbox.Parameters.AddWithValue("@flag", 0)
            sabt_listbox.Parameters.AddWithValue("@sabt", 1)
            If CheckBox1.Checked Then
                sabt_listbox.Parameters.AddWithValue("@pishfarz", 1)
            Else
                sabt_listbox.Parameters.AddWithValue("@pishfarz", 0)

            End If

            sabt_listbox.Parameters.AddWithValue("@code_a", code_a)
            sabt_listbox.Parameters.AddWithValue("@code_sh", code_sh)
            sabt_listbox.Parameters.AddWithValue("@code_dy", code_dy)
            sabt_listbox.Parameters.AddWithValue("@KilidOmomi", KilidOmomi.Text)

            ' This execute is outside any Try, so a failure here ends the sub with the exception
            ' before the address and logo steps run.
            sabt_listbox.ExecuteNonQuery()
            ' A new company's row was written under max_id; its address row takes the same id.
            Dim id_sherkat As Integer = If(dt_mojod.Rows.Count < 1, max_id, CInt(Val(t0.Text)))

            ' Clears the globally selected company id and its status-bar label after a save.
            modPublic.id_shercat = 0
            Frm_main.ToolStripStatusLabel19.Text = ""
            'sabt jadval address
            dt_mojod = objDbfunctions.FunQry_Sys("select ostan from Address_shercat  where id_shercat= '" & id_sherkat & "' ", ClsFunction.DataType.DataTable)

            If dt_mojod.Rows.Count < 1 Then
                ' The same command object is reused for the address row, so it still carries every
                ' earlier parameter; the new text uses only the address ones.
                sabt_listbox.CommandText = " insert into Address_shercat( id_shercat, ostan, shahr, code_posti, tel, email, fax, veb_site, address)values( @id_shercat, @ostan, @shahr, @code_posti, @tel, @email, @fax, @veb_site, @address)"
                sabt_listbox.Parameters.AddWithValue("@id_shercat", id_sherkat)

                Try


                    insert_data()
                Catch ex As Exception


                End Try

            Else

                sabt_listbox.CommandText = " update  Address_shercat set  ostan=@ostan, shahr=@shahr, code_posti=@code_posti, tel=@tel, email=@email, fax=@fax, veb_site=@veb_site, address=@address where id_shercat= '" & id_sherkat & "' "

            End If
            ' Address values are read from the Frm_EP_Address form's fields, so they reflect
            ' whatever that form holds at save time.
            sabt_listbox.Parameters.AddWithValue("@ostan", Trim(Frm_EP_Address.t1.Text))
            sabt_listbox.Parameters.AddWithValue("@shahr", Trim(Frm_EP_Address.t2.Text))
            sabt_listbox.Parameters.AddWithValue("@code_posti", Trim(Frm_EP_Address.t3.Text))
            sabt_listbox.Parameters.AddWithValue("@tel", Trim(Frm_EP_Address.t4.Text))
            sabt_listbox.Parameters.AddWithValue("@email", Trim(Frm_EP_Address.t5.Text))
            sabt_listbox.Parameters.AddWithValue("@fax", Trim(Frm_EP_Address.t6.Text))
            sabt_listbox.Parameters.AddWithValue("@veb_site", Trim(Frm_EP_Address.t7.Text))
            sabt_listbox.Parameters.AddWithValue("@address", Trim(Frm_EP_Address.t8.Text))
            If CheckBox1.Checked Then
                ' When this company is marked default, every other company's pishfarz is set to 0,
                ' leaving this one as the only default.
                objDbfunctions.FunQry_Sys(" update shercat set pishfarz='0' where id<> '" & id_sherkat & "' ", ClsFunction.DataType.DataTable)

            End If
            Try
                sabt_listbox.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' ShowArm records whether a logo exists: 1 with an image, 0 without.
            Dim arm_show As Integer = 1
            If PictureBox1.Image Is Nothing Then arm_show = 0
            dt_mojod = New DataTable
            ' The logo copy lives in the dehyari row whose five codes are all '0', on set_data.con
            ' rather than the system connection; it is inserted the first time and updated
            ' afterwards.
            dt_mojod = objDbfunctions.FunQry("select * from dehyari where code_a='0' and code_sh='0' and code_da='0' and code_b='0' and code_dy='0' ", ClsFunction.DataType.DataTable)

            Dim sabt_listbox_asam As New SqlClient.SqlCommand

            sabt_listbox_asam.Connection = set_data.con

            If dt_mojod.Rows.Count < 1 Then
                sabt_listbox_asam.CommandText = " insert into dehyari(  code_a, code_sh, code_b, code_da, code_dy, name_dy, code_posty, tel, fax, adress, arm, codeing_p, sabt,ShowArm)values( '0', '0', '0', '0', '0', '', '', '', '', '', @arm, '', '0', '" & arm_show & "')"
            Else
                sabt_listbox_asam.CommandText = " update dehyari set arm=@arm,ShowArm='" & arm_show & "' where code_a='0' and code_sh='0' and code_da='0' and code_b='0' and code_dy='0'   "
            End If
            sabt_listbox_asam.Parameters.AddWithValue("@arm", arm)

            Try
                sabt_listbox_asam.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            db_show()

            ' Setting t0 to 0 and then clearing it leaves t0 empty, so the next save looks up id
            ' 0.
            t0.Text = 0
            t0.Clear()
            t7.Clear()
            t8.Clear()
            c1.SelectedIndex = 0

            NameLatin.Text = ""
            ShenaseMaliyati.Text = ""
            KilidKhososi.Text = ""
            KilidOmomi.Text = ""

            set_sabt()
            t1.Focus()
            edit_mode = False
            c2.SelectedIndex = 0
            c2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The toolbar save button only runs sabt; its guards handle the disabled and cancelled cases.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
End Class
