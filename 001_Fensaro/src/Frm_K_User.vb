' Maintains rows of User_Sys: TextBox1 holds the numeric code, TextBox2 the name, TextBox3 the
' value stored encrypted in ramze, and Ch1 the GFaal flag. Any change to TextBox1 drives the form:
' TextChanged copies the fields into several sibling permission forms, loads that code's VorodAll
' rows into Frm_tarif_karbarDehyari1.list, and fills the fields from User_Sys when the code
' exists. sabt writes User_Sys, asks each sibling form to save its own part, then replaces the
' user's VorodAll rows from that list in one transaction. delete refuses while tables read through
' FunQry still reference the code, and otherwise removes the user everywhere. Both end in reset,
' which proposes the next free code; con_Sys must already be open, which the Shown handler
' arranges before the first reset.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Imports DevComponents.DotNetBar


Public Class Frm_K_User
    ''' <summary>
    ''' Shared by sabt and TextChanged. EncryptText on save and DecryptText on load use the same key
    ''' string, so the stored ramze value round-trips to the text shown in TextBox3.
    ''' </summary>
    Dim Encryptor As New Encrypt

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts mirror the toolbar: Escape closes, F4 saves through sabt, F5 deletes, and
    ''' F2 resets to the next free code. Each test is independent, so only the matching key acts.
    ''' </summary>
    Private Sub Frm_K_User_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then delete()
        If e.KeyCode = Keys.F2 Then reset()

    End Sub
    ''' <summary>
    ''' Saves the user shown in the three text boxes, in a fixed order: guards, confirmation, the
    ''' User_Sys write, the sibling forms' own saves, the VorodAll replacement, then reset. A
    ''' failure of the User_Sys write stops everything after it, while sibling failures are
    ''' swallowed one by one.
    ''' </summary>
    Private Sub sabt()

        ' Code 110 is rejected here and is also cleared by TextBox1_TextChanged, so it cannot be
        ' created from this form. Val turns text such as "0110" into 110 as well.
        If Val(TextBox1.Text) = 110 Then
            Pmsgbox.ShowMessage(1, " کد کاربری  فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If

        ' A blank code, name or TextBox3 value blocks the save before any database access.
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        ' Only a No answer abandons the save.
        If Pmsgbox.ShowMessage(1, " آیا می خواهید کد" & TextBox1.Text & " ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim dt As New DataTable
        ' This lookup chooses between INSERT and UPDATE: no row for this code means a new user.
        dt = objDbfunctions.FunQry_Sys("select code from User_Sys where code='" & Val(TextBox1.Text) & "'", ClsFunction.DataType.DataTable)

        Dim com As New SqlClient.SqlCommand
        com.Connection = con_Sys
        If dt.Rows.Count < 1 Then
            ' Both branches add @code here and share the @name, @ramze and @GFaal parameters added
            ' after the If, so either statement binds the same four values.
            com.CommandText = "insert into User_Sys (code,name,ramze,GFaal)values(@code,@name,@ramze,@GFaal)"
            com.Parameters.AddWithValue("@code", TextBox1.Text)

        Else

            com.CommandText = " update User_Sys set name=@name,ramze=@ramze,GFaal=@GFaal where code=@code"
            com.Parameters.AddWithValue("@code", TextBox1.Text)
            com.CommandType = CommandType.Text
        End If

        com.Parameters.AddWithValue("@name", Trim(TextBox2.Text))

        ' TextBox3 is trimmed before encryption, and TextChanged decrypts the trimmed column
        ' value, so leading or trailing spaces typed in TextBox3 are not kept.
        com.Parameters.AddWithValue("@ramze", Encryptor.EncryptText(Trim(TextBox3.Text), "alid"))
        ' Ch1.Checked is bound as a Boolean; TextChanged reads the column straight back into
        ' Ch1.Checked.
        com.Parameters.AddWithValue("@GFaal", Ch1.Checked)

        Try
            ' The User_Sys write must succeed before anything else is touched. On error the
            ' message is shown and the method returns, leaving the sibling forms and VorodAll
            ' unchanged.
            com.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End Try
        ' Each sibling save sits in its own Try with an empty Catch, so one module failing does
        ' not stop the others or the VorodAll step. These calls rely on TextChanged having already
        ' copied the code, name and TextBox3 into each sibling form's own text boxes.
        Try
            ' These two calls run only when that companion executable is present in the
            ' Frm_vorod.buffer folder.
            If File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                Frm_tarif_karbarDehyari2.sabt()
                Frm_tarif_karbar_mali.sabt()
            End If
        Catch ex As Exception
        End Try
        Try
            ' This step needs both the executable in Frm_vorod.buffer and the
            ' set_narmafzar.dabirkhane flag. And evaluates File.Exists even when the flag is
            ' False.
            If File.Exists(Frm_vorod.buffer & "\fensaro_secretariat.exe") And set_narmafzar.dabirkhane Then
                Frm_tarif_karbar_dabirkhane1.sabt()
            End If
        Catch ex As Exception

        End Try
        Try
            ' Same pattern as above, gated by a different executable and by set_narmafzar.payrol.
            If File.Exists(Frm_vorod.buffer & "\Miritor.exe") And set_narmafzar.payrol Then
                Frm_tarif_karbar_hogog.sabt()
            End If
        Catch ex As Exception
        End Try
        ' This save and the two after it have no file or flag check, so every save that gets this
        ' far attempts them.
        Try
            Frm_tarif_karbar_yekparche.sabt()
        Catch ex As Exception
        End Try
        Try
            Frm_tarif_karbar_tajmi.sabt()
        Catch ex As Exception
        End Try
        Try
            Form_tarif_karbar_a.sabt()
        Catch ex As Exception

        End Try
        ' The user's VorodAll rows are replaced as one unit. The delete and the bulk insert share
        ' tran, so a failure in either rolls both back and the old rows survive.
        Dim tran As SqlTransaction = con_Sys.BeginTransaction()
        Try
            Dim comDel As New SqlClient.SqlCommand(" delete  from VorodAll  where IdKarbar=@IdKarbar", con_Sys, tran)
            comDel.Parameters.AddWithValue("@IdKarbar", TextBox1.Text)
            comDel.ExecuteNonQuery()

            ' TextChanged filled this list from VorodAll, and the list is what gets saved. If it
            ' is empty, the transaction commits only the delete and leaves the user with no
            ' VorodAll rows.
            If Frm_tarif_karbarDehyari1.list.Count > 0 Then
                ' Rows.Clear keeps the five columns from the TextChanged query (IdKarbar, Sys,
                ' Menu, ZirMenu, Noe). Each Rows.Add below supplies values in that order, which
                ' matches the column order of the VorodAll table created in Load.
                Frm_tarif_karbarDehyari1.dtVorodAll.Rows.Clear()
                For ro As Integer = 0 To Frm_tarif_karbarDehyari1.list.Count - 1
                    Frm_tarif_karbarDehyari1.dtVorodAll.Rows.Add(Frm_tarif_karbarDehyari1.list(ro).IdKarbar, Frm_tarif_karbarDehyari1.list(ro).Sys, Frm_tarif_karbarDehyari1.list(ro).Menu, Frm_tarif_karbarDehyari1.list(ro).ZirMenu, Frm_tarif_karbarDehyari1.list(ro).Noe)
                Next
                If Frm_tarif_karbarDehyari1.dtVorodAll.Rows.Count > 0 Then
                    ' The bulk copy must be handed tran because the connection has a pending
                    ' transaction. With no column mappings it matches columns by position. A
                    ' duplicate entry in the list violates the five-column primary key, which
                    ' fails the copy and also rolls back the delete.
                    Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(con_Sys, SqlBulkCopyOptions.Default, tran)
                        bulkCopy.DestinationTableName = "dbo.VorodAll"
                        bulkCopy.WriteToServer(Frm_tarif_karbarDehyari1.dtVorodAll)
                    End Using
                End If
            End If
            ' Commit happens only after both steps succeed. The Catch rolls back and returns
            ' without reset, so the fields stay on screen for another try.
            tran.Commit()
        Catch ex As Exception
            tran.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End Try
        ' After a full save the form moves to the next free code, which also refreshes the sibling
        ' forms through TextChanged.
        reset()
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        sabt()
    End Sub
    ''' <summary>
    ''' Removes a user only when nothing still points at the code. Code 100 is protected, the fields
    ''' must be filled, and the code must exist in User_Sys. Then seven lookups in d_namevarde,
    ''' d_namesadre, d_vorod_show, d_erja_name_ashkhas and d_bigani must each return no rows; the
    ''' first hit shows a message and stops.
    ''' </summary>
    Private Sub delete()
        ' Code 100 cannot be deleted. reset also leaves it out when computing the next code, as it
        ' does 110.
        If Val(TextBox1.Text) = 100 Then
            Pmsgbox.ShowMessage(1, " کد کاربر 100 قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        ' The name and TextBox3 are required even though the deletion uses only the code;
        ' TextChanged fills them whenever the code exists.
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        Dim dt As New DataTable
        ' Existence is checked first, so the reference checks below never run for unknown codes.
        dt = objDbfunctions.FunQry_Sys("select code from User_Sys where code='" & Val(TextBox1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد کاربر  موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Return
        End If

        '-----------------------------------Namevarde-------------------------------------------------------------
        dt = New DataTable
        ' These reference lookups go through FunQry rather than FunQry_Sys and compare code_karbar
        ' directly with Val of the code.
        dt = objDbfunctions.FunQry(" select code_karbar from d_namevarde where  code_karbar=" & Val(TextBox1.Text) & "  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای کاربر فوق نامه وارده ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        '--------------------------------Namesadere-----------------------------------------------------
        dt = objDbfunctions.FunQry(" select code_karbar from d_namesadre where  code_karbar=" & Val(TextBox1.Text) & "  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای کاربر فوق نامه صادره ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        '---------------------------karbare geyrande mazor---------------------------------------------
        dt = objDbfunctions.FunQry(" select code from d_vorod_show where  code=" & Val(TextBox1.Text) & "  and code_p in(select code_girande from d_girandagan_namevarde )  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای کاربر فوق نامه ارسال  شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        '------------------------geyrandegan namevarde------------------------------------------------
        dt = objDbfunctions.FunQry(" select code_karbar from d_erja_name_ashkhas where  code_karbar=" & Val(TextBox1.Text) & "  or code_shakhs in (select code_p from d_vorod_show  where  code=" & Val(TextBox1.Text) & "  )", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای کاربر فوق نامه ارسال  شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If

        '------------------------ Taiid------------------------------------------------
        dt = objDbfunctions.FunQry(" select code from d_vorod_show where  code=" & Val(TextBox1.Text) & "  and code_p in(select tayidkonande from d_namesadre )  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کاربر فوق بعنوان تایید کننده انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        '------------------------ amzakonande------------------------------------------------
        dt = objDbfunctions.FunQry(" select code from d_vorod_show where  code=" & Val(TextBox1.Text) & "  and code_p in(select amzakonande from d_namesadre )  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کاربر فوق بعنوان امضا کننده انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        '----------------------------------------------bigani-------------------------------------
        dt = objDbfunctions.FunQry(" select code_karbar from d_bigani where  code_karbar=" & Val(TextBox1.Text) & "  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای کاربر فوق بایگانی تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        ' Only an explicit Yes deletes. Deletion runs in the order User_Sys, sibling forms,
        ' VorodAll, then UserD.
        If Pmsgbox.ShowMessage(1, " آیا می خواهید کد" & TextBox1.Text & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim com As New SqlClient.SqlCommand
            com.Connection = con_Sys
            com.CommandText = " delete from User_Sys where code=@code"
            com.Parameters.AddWithValue("@code", TextBox1.Text)
            com.CommandType = CommandType.Text

            ' This statement is outside any Try, so an error here ends delete before the sibling
            ' forms, VorodAll or UserD are touched.
            com.ExecuteNonQuery()
            ' Sibling deletes follow sabt's pattern of one Try per module. Here the dabirkhane and
            ' hogog forms are gated only on their executables, without the set_narmafzar flags
            ' that sabt also checks.
            Try
                If File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                    Frm_tarif_karbarDehyari2.del()
                    Frm_tarif_karbar_mali.del()
                End If
            Catch ex As Exception
            End Try

            Try
                If File.Exists(Frm_vorod.buffer & "\fensaro_secretariat.exe") Then
                    Frm_tarif_karbar_dabirkhane1.del()
                End If
            Catch ex As Exception

            End Try
            Try
                If File.Exists(Frm_vorod.buffer & "\Miritor.exe") Then
                    Frm_tarif_karbar_hogog.del()
                End If

            Catch ex As Exception
            End Try
            Try
                Frm_tarif_karbar_yekparche.del()
            Catch ex As Exception
            End Try
            Try
                Frm_tarif_karbar_tajmi.del()
            Catch ex As Exception
            End Try
            Try
                Form_tarif_karbar_a.del()
            Catch ex As Exception
            End Try

            ' The same command is reused, so the @code parameter already bound to TextBox1.Text
            ' supplies IdKarbar.
            com.CommandText = " delete  from VorodAll  where IdKarbar=@code"
            com.ExecuteNonQuery()
            ' UserD rows for this user are removed by Id; reset also purges any UserD rows whose
            ' Id matches no User_Sys code.
            objDbfunctions.FunQry_Sys("delete from UserD where Id='" & Val(TextBox1.Text) & "'", ClsFunction.DataType.DataTable)
            reset()
        End If

    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        delete()

    End Sub

    ''' <summary>
    ''' Clears TextBox1 and proposes the code after the highest one in User_Sys, ignoring the
    ''' reserved codes 100 and 110. Clearing first makes TextChanged fire even when the proposed
    ''' code equals the old text, so the fields and sibling forms are reloaded for it.
    ''' </summary>
    Sub reset()
        Dim dt As New DataTable
        TextBox1.Clear()

        ' MAX without GROUP BY returns one row even when no codes match. Its NULL becomes an empty
        ' string and Val gives 0, so an empty table yields code 1 through the inner Else below.
        dt = objDbfunctions.FunQry_Sys("select max(code)  FROM User_Sys where code <>'110' and code <>'100' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Skips the reserved codes: a maximum of 99 gives 101 instead of 100, and 109 gives
            ' 111 instead of 110. Any other maximum m gives m+1; for example 57 gives 58.
            If Val(dt.Rows(0).Item(0).ToString) = 99 Then
                TextBox1.Text = 101
            ElseIf Val(dt.Rows(0).Item(0).ToString) = 109 Then
                TextBox1.Text = 111
            Else
                TextBox1.Text = (Val(dt.Rows(0).Item(0).ToString) + 1)
            End If
        Else
            TextBox1.Text = 1
        End If
        ' Empties the list that the TextChanged above just loaded, so a new user starts with no
        ' VorodAll entries for sabt to write.
        Frm_tarif_karbarDehyari1.list.Clear()
        ' Removes UserD rows whose Id no longer has a User_Sys code.
        objDbfunctions.FunQry_Sys("delete from UserD where Id not in (select code  FROM User_Sys)", ClsFunction.DataType.DataTable)
        TextBox2.Focus()

    End Sub
   
    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        reset()

    End Sub

    ''' <summary>
    ''' Opens con_Anbar if it is closed, ignoring failures. Then it issues a CREATE TABLE for
    ''' VorodAll with a primary key over all five columns, so each combination of IdKarbar, Sys,
    ''' Menu, ZirMenu and Noe can be stored once; sabt's positional bulk copy relies on this column
    ''' order.
    ''' </summary>
    Private Sub Frm_K_User_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If con_Anbar.State = ConnectionState.Closed Then
                con_Anbar.Open()

            End If
        Catch ex As Exception

        End Try
        objDbfunctions.FunQry_Sys("CREATE TABLE [dbo].[VorodAll]([IdKarbar] [int] NOT NULL,[Sys] [nvarchar](50) NOT NULL,[Menu] [nvarchar](100) NOT NULL,[ZirMenu] [nvarchar](100) NOT NULL,[Noe] [nvarchar](50) NOT NULL,CONSTRAINT [PK_VorodAll] PRIMARY KEY CLUSTERED ([IdKarbar] ASC,[Sys] ASC,[Menu] ASC,[ZirMenu] ASC,[Noe] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", ClsFunction.DataType.DataTable)
        ' ButtonX12, which opens Frm_K_UserDastrasi, is visible only when set_narmafzar.NoeMali is
        ' 3.
        If set_narmafzar.NoeMali = 3 Then
            ButtonX12.Visible = True
        Else
            ButtonX12.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' con_Sys is opened here, after Load. It must be open for reset and for the commands in sabt
    ''' and delete that use it directly. Opening an already open SqlConnection throws, and the empty
    ''' Catch absorbs that.
    ''' </summary>
    Private Sub Frm_K_User_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            con_Sys.Open()
        Catch ex As Exception

        End Try
        If con_Anbar.State = ConnectionState.Closed Then
            Try
                con_Anbar.Open()
            Catch ex As Exception

            End Try
        End If


        ' The first reset fills TextBox1, which starts the TextChanged loading chain.
        reset()
    End Sub

    ''' <summary>
    ''' Runs on every change of TextBox1, whether typed, set by reset or cleared. It copies the
    ''' trimmed code to the sibling forms and reloads the code's VorodAll rows into
    ''' Frm_tarif_karbarDehyari1.list. It then applies the code limits and finally fills the name,
    ''' TextBox3 and Ch1 from User_Sys, or blanks them.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            ' Form_tarif_karbar_a is reached inside Try blocks here and in the other handlers, so
            ' errors from it are ignored.
            Form_tarif_karbar_a.ne()
        Catch ex As Exception

        End Try
        Frm_tarif_karbar_mali.TextBox1.Text = Trim(TextBox1.Text)
        Frm_tarif_karbar_dabirkhane1.TextBox1.Text = Trim(TextBox1.Text)
        Frm_tarif_karbar_yekparche.TextBox1.Text = Trim(TextBox1.Text)
        Frm_tarif_karbarDehyari2.TextBox1.Text = Trim(TextBox1.Text)
        Frm_tarif_karbar_tajmi.TextBox1.Text = Trim(TextBox1.Text)
        Try
            Form_tarif_karbar_a.TextBox1.Text = Trim(TextBox1.Text)
        Catch ex As Exception

        End Try

        ' dtVorodAll is replaced by the query result, and its rows are copied into the list as
        ' tablecols entries with trimmed values. Quotes in the code are doubled before being
        ' placed in the query text.
        Frm_tarif_karbarDehyari1.list.Clear()
        Frm_tarif_karbarDehyari1.dtVorodAll = objDbfunctions.FunQry_Sys("select   IdKarbar, Sys, Menu, ZirMenu, Noe  from   VorodAll where IdKarbar='" & Replace(TextBox1.Text, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
        If Frm_tarif_karbarDehyari1.dtVorodAll.Rows.Count > 0 Then
            For ro As Integer = 0 To Frm_tarif_karbarDehyari1.dtVorodAll.Rows.Count - 1
                Dim tayf As New Frm_tarif_karbarDehyari1.tablecols
                tayf.IdKarbar = Frm_tarif_karbarDehyari1.dtVorodAll.Rows(ro).Item(0).ToString.Trim
                tayf.Sys = Frm_tarif_karbarDehyari1.dtVorodAll.Rows(ro).Item(1).ToString.Trim
                tayf.Menu = Frm_tarif_karbarDehyari1.dtVorodAll.Rows(ro).Item(2).ToString.Trim
                tayf.ZirMenu = Frm_tarif_karbarDehyari1.dtVorodAll.Rows(ro).Item(3).ToString.Trim
                tayf.Noe = Frm_tarif_karbarDehyari1.dtVorodAll.Rows(ro).Item(4).ToString.Trim

                Frm_tarif_karbarDehyari1.list.Add(tayf)

            Next
        End If
        ' Codes above taid are cleared. The limit is 999 by default, and 9.99999999999999E+14 when
        ' set_narmafzar.system_InfoDeh is set and the first show_dehyari row with sabt='1' has
        ' code_a "04". For example, typing 1000 under the default limit clears the box.
        Dim taid As Double = 999
        If set_narmafzar.system_InfoDeh Then
            Dim dtDehyari As New DataTable
            dtDehyari = objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable)
            If dtDehyari.Rows.Count > 0 Then
                If Trim(dtDehyari.Rows(0).Item("code_a")) = "04" Then
                    taid = 9.99999999999999E+14
                End If
            End If
        End If

        ' Clearing raises TextChanged again with empty text, and that nested call completes first.
        ' The rest of this call then queries with Val("") = 0 and blanks the fields.
        If Val(TextBox1.Text) > taid Or Val(TextBox1.Text) = 110 Then
            TextBox1.Clear()
        End If

        '--------------------------------sabt data---------------------------------------------------------
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = con_Sys
        da.SelectCommand.CommandText = " SELECT * FROM User_Sys where code=@code  "
        ' The lookup uses Val of the code, so an empty box queries for 0.
        da.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "vorod")


        ' Columns 1 and 2 are read by position and GFaal by name. When no row matches, all three
        ' fields are blanked, so a fresh code starts empty.
        If ds.Tables("vorod").Rows.Count > 0 Then
            TextBox2.Text = Trim(ds.Tables("vorod").Rows(0).Item(1).ToString)
            TextBox3.Text = Encryptor.DecryptText(Trim(ds.Tables("vorod").Rows(0).Item(2).ToString), "alid")
            Ch1.Checked = ds.Tables("vorod").Rows(0).Item("GFaal")

        Else
            TextBox2.Text = ""
            Ch1.Checked = False
            TextBox3.Clear()

        End If
    End Sub

    ''' <summary>
    ''' Name changes go to three sibling forms, so their sabt calls see the current name.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Frm_tarif_karbar_mali.TextBox2.Text = Trim(TextBox2.Text)
        Frm_tarif_karbar_yekparche.TextBox2.Text = Trim(TextBox2.Text)
        Frm_tarif_karbarDehyari2.TextBox2.Text = Trim(TextBox2.Text)

    End Sub

    ''' <summary>
    ''' TextBox3 is copied, trimmed, to four sibling forms, including Frm_tarif_karbar_dabirkhane1,
    ''' which TextBox2_TextChanged does not update.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Frm_tarif_karbar_mali.TextBox3.Text = Trim(TextBox3.Text)
        Frm_tarif_karbar_dabirkhane1.TextBox3.Text = Trim(TextBox3.Text)
        Frm_tarif_karbar_yekparche.TextBox3.Text = Trim(TextBox3.Text)
        Frm_tarif_karbarDehyari2.TextBox3.Text = Trim(TextBox3.Text)
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F1 opens Frm_karbar as a dialog and disposes it once the dialog closes.
        If e.KeyCode = Keys.F1 Then
            Frm_karbar.ShowDialog()
            Frm_karbar.Dispose()
        End If


        ' Down or Enter moves to TextBox2 only when a code is present. e.Handled stops further
        ' processing of the key.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox1.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox2.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If


    End Sub

    ''' <summary>
    ''' Up returns to TextBox2. Down or Enter on a filled TextBox3 moves focus to the toolbar and
    ''' selects ToolStripButton18, whose click runs sabt.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox3.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator4
            ToolStripButton18.Select()
        End If
    End Sub

    ''' <summary>
    ''' Copies the fields to Frm_tarif_karbar_yekparche before showing it, so the dialog opens on
    ''' the current user whatever TextChanged last copied.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        Frm_tarif_karbar_yekparche.TextBox1.Text = Trim(TextBox1.Text)
        Frm_tarif_karbar_yekparche.TextBox2.Text = Trim(TextBox2.Text)
        Frm_tarif_karbar_yekparche.TextBox3.Text = Trim(TextBox3.Text)
        Frm_tarif_karbar_yekparche.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the dabirkhane user form only when all of these hold: the flag is set, its executable
    ''' is in Frm_vorod.buffer, id_shercat is non-zero and has a shercat row, and all three fields
    ''' are filled. The fetched database_name is used only to test that the row exists.
    ''' </summary>
    Private Sub ButtonX10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX10.Click
        If set_narmafzar.dabirkhane = False Then
            Return

        End If
        Try
            If Not File.Exists(Frm_vorod.buffer & "\fensaro_secretariat.exe") Then
                Exit Sub
            End If
            If id_shercat = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt1s As New DataTable
            dt1s = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If dt1s.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If

            Frm_tarif_karbar_dabirkhane1.TextBox1.Text = Trim(TextBox1.Text)
            Frm_tarif_karbar_dabirkhane1.TextBox2.Text = Trim(TextBox2.Text)
            Frm_tarif_karbar_dabirkhane1.TextBox3.Text = Trim(TextBox3.Text)
            Frm_tarif_karbar_dabirkhane1.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same gate sequence as ButtonX10, using set_narmafzar.payrol and another executable, ending
    ''' in Frm_tarif_karbar_hogog. The outer Try also swallows errors from the checks themselves.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Try
            If Not set_narmafzar.payrol Then
                Exit Sub
            End If
            If Not File.Exists(Frm_vorod.buffer & "\Miritor.exe") Then
                Exit Sub
            End If
            If id_shercat = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt2s As New DataTable
            dt2s = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If dt2s.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Try
                Frm_tarif_karbar_hogog.TextBox1.Text = Trim(TextBox1.Text)
                Frm_tarif_karbar_hogog.TextBox2.Text = Trim(TextBox2.Text)
                Frm_tarif_karbar_hogog.TextBox3.Text = Trim(TextBox3.Text)
                Frm_tarif_karbar_hogog.ShowDialog()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only for NoeMali 3. If any shercat row has DastrasiKarbaranJadid = '1', it opens
    ''' Frm_tarif_karbarDehyari1, the form whose list sabt writes to VorodAll; otherwise
    ''' Frm_tarif_karbarDehyari2 receives the fields.
    ''' </summary>
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        Try
            If set_narmafzar.NoeMali <> 3 Then
                Exit Sub
            End If

            If Not File.Exists(Frm_vorod.buffer & "\calriro.exe") Then

                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Dim dtDastrasiJadid As New DataTable
            ' The test spans all shercat rows, so a single row with the flag set selects
            ' Frm_tarif_karbarDehyari1.
            dtDastrasiJadid = objDbfunctions.FunQry_Sys("select DastrasiKarbaranJadid  from shercat where DastrasiKarbaranJadid='1' ", ClsFunction.DataType.DataTable)
            If dtDastrasiJadid.Rows.Count > 0 Then
                Frm_tarif_karbarDehyari1.ShowDialog()
                Exit Sub
            End If
            Frm_tarif_karbarDehyari2.TextBox1.Text = Trim(TextBox1.Text)
            Frm_tarif_karbarDehyari2.TextBox2.Text = Trim(TextBox2.Text)
            Frm_tarif_karbarDehyari2.TextBox3.Text = Trim(TextBox3.Text)
            Frm_tarif_karbarDehyari2.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If set_narmafzar.NoeMali <> 2 Then
                Exit Sub
            End If
            If Not File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Dim dtDastrasiJadid As New DataTable
            dtDastrasiJadid = objDbfunctions.FunQry_Sys("select DastrasiKarbaranJadid  from shercat where DastrasiKarbaranJadid='1' ", ClsFunction.DataType.DataTable)
            If dtDastrasiJadid.Rows.Count > 0 Then
                Frm_tarif_karbarDehyari1.ShowDialog()
                Exit Sub
            End If
            Frm_tarif_karbar_mali.noe_form = "mali_shardari"
            Frm_tarif_karbar_mali.TextBox1.Text = Trim(TextBox1.Text)
            Frm_tarif_karbar_mali.TextBox2.Text = Trim(TextBox2.Text)
            Frm_tarif_karbar_mali.TextBox3.Text = Trim(TextBox3.Text)
            Frm_tarif_karbar_mali.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The NoeMali 4 path. Apart from that value it matches ButtonX5_Click_1: noe_form is set to
    ''' "mali_shardari" before the fields are copied into Frm_tarif_karbar_mali.
    ''' </summary>
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        Try
            If set_narmafzar.NoeMali <> 4 Then
                Exit Sub
            End If
            If Not File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Dim dtDastrasiJadid As New DataTable
            dtDastrasiJadid = objDbfunctions.FunQry_Sys("select DastrasiKarbaranJadid  from shercat where DastrasiKarbaranJadid='1' ", ClsFunction.DataType.DataTable)
            If dtDastrasiJadid.Rows.Count > 0 Then
                Frm_tarif_karbarDehyari1.ShowDialog()
                Exit Sub
            End If


            Frm_tarif_karbar_mali.noe_form = "mali_shardari"
            Frm_tarif_karbar_mali.TextBox1.Text = Trim(TextBox1.Text)
            Frm_tarif_karbar_mali.TextBox2.Text = Trim(TextBox2.Text)
            Frm_tarif_karbar_mali.TextBox3.Text = Trim(TextBox3.Text)
            Frm_tarif_karbar_mali.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Exits when NoeMali is 3, or when NoeMali is neither 1 nor 5 and neither system_daramad nor
    ''' system_daryaft is set. For example, NoeMali 2 with system_daryaft set passes, while NoeMali
    ''' 3 never does.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            If (set_narmafzar.NoeMali <> 1 And set_narmafzar.NoeMali <> 5 And Not set_narmafzar.system_daramad And Not set_narmafzar.system_daryaft) Or set_narmafzar.NoeMali = 3 Then
                Exit Sub
            End If

            If Not File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Dim dtDastrasiJadid As New DataTable
            dtDastrasiJadid = objDbfunctions.FunQry_Sys("select DastrasiKarbaranJadid  from shercat where DastrasiKarbaranJadid='1' ", ClsFunction.DataType.DataTable)
            If dtDastrasiJadid.Rows.Count > 0 Then
                Frm_tarif_karbarDehyari1.ShowDialog()
                Exit Sub
            End If
            ' SystemB selects Frm_tarif_karbarDehyari2; otherwise Frm_tarif_karbar_mali opens with
            ' noe_form "mali_shardari".
            If set_narmafzar.SystemB Then
                Frm_tarif_karbarDehyari2.TextBox1.Text = Trim(TextBox1.Text)
                Frm_tarif_karbarDehyari2.TextBox2.Text = Trim(TextBox2.Text)
                Frm_tarif_karbarDehyari2.TextBox3.Text = Trim(TextBox3.Text)
                Frm_tarif_karbarDehyari2.ShowDialog()
            Else
                Frm_tarif_karbar_mali.noe_form = "mali_shardari"
                Frm_tarif_karbar_mali.TextBox1.Text = Trim(TextBox1.Text)
                Frm_tarif_karbar_mali.TextBox2.Text = Trim(TextBox2.Text)
                Frm_tarif_karbar_mali.TextBox3.Text = Trim(TextBox3.Text)
                Frm_tarif_karbar_mali.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The NoeMali 2 path, with the same executable, field and DastrasiKarbaranJadid checks as
    ''' ButtonX8, ending in Frm_tarif_karbar_mali.
    ''' </summary>
    Private Sub ButtonX5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        Try
            If set_narmafzar.NoeMali <> 2 Then
                Exit Sub
            End If
            If Not File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Dim dtDastrasiJadid As New DataTable
            dtDastrasiJadid = objDbfunctions.FunQry_Sys("select DastrasiKarbaranJadid  from shercat where DastrasiKarbaranJadid='1' ", ClsFunction.DataType.DataTable)
            If dtDastrasiJadid.Rows.Count > 0 Then
                Frm_tarif_karbarDehyari1.ShowDialog()
                Exit Sub
            End If
            Frm_tarif_karbar_mali.noe_form = "mali_shardari"
            Frm_tarif_karbar_mali.TextBox1.Text = Trim(TextBox1.Text)
            Frm_tarif_karbar_mali.TextBox2.Text = Trim(TextBox2.Text)
            Frm_tarif_karbar_mali.TextBox3.Text = Trim(TextBox3.Text)
            Frm_tarif_karbar_mali.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs only its executable and filled fields; no company or set_narmafzar check precedes
    ''' Frm_tarif_karbar_tajmi.
    ''' </summary>
    Private Sub ButtonX13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX13.Click
        Try
            If Not File.Exists(Frm_vorod.buffer & "\SelbeTo.exe") Then
                Exit Sub
            End If

            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Try
                Frm_tarif_karbar_tajmi.TextBox1.Text = Trim(TextBox1.Text)
                Frm_tarif_karbar_tajmi.TextBox2.Text = Trim(TextBox2.Text)
                Frm_tarif_karbar_tajmi.TextBox3.Text = Trim(TextBox3.Text)
                Frm_tarif_karbar_tajmi.ShowDialog()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Gated by set_narmafzar.SystemAV and by a selected id_shercat that has a shercat row; then
    ''' opens Form_tarif_karbar_a with the current fields.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            If Not set_narmafzar.SystemAV Then
                Exit Sub
            End If
            If id_shercat = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt_sh As New DataTable
            dt_sh = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If dt_sh.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات کاربر را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Try
                Form_tarif_karbar_a.TextBox1.Text = Trim(TextBox1.Text)
                Form_tarif_karbar_a.TextBox2.Text = Trim(TextBox2.Text)
                Form_tarif_karbar_a.TextBox3.Text = Trim(TextBox3.Text)
                Form_tarif_karbar_a.ShowDialog()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reachable only when Load made ButtonX12 visible, that is when NoeMali is 3.
    ''' </summary>
    Private Sub ButtonX12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX12.Click
        Frm_K_UserDastrasi.ShowDialog()
    End Sub

    Private Sub Frm_K_User_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
       
    End Sub

    ''' <summary>
    ''' Only digits and backspace reach TextBox1. Any other character is replaced by Chr(0) and so
    ''' is swallowed.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
      
    ''' <summary>
    ''' Acts only when Frm_vorod.t1 holds "110". It sets Frm_main.ChekKarbar to False and copies the
    ''' code, name and TextBox3 into Frm_vorod.t1, t2 and t3.
    ''' </summary>
    Private Sub ToolStripButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        If Frm_vorod.t1.Text = "110" Then
            Frm_main.ChekKarbar = False
            Frm_vorod.t1.Text = TextBox1.Text
            Frm_vorod.t2.Text = TextBox2.Text
            Frm_vorod.t3.Text = TextBox3.Text
        End If
    End Sub
End Class
