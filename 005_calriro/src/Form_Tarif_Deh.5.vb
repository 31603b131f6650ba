' Lets the user pick a row from a grid of area records, copies that row's codes and names into
' shared state and, when a matching period row exists, opens the right main form for it. The
' selection method clears this user's FrmFlag row for the old codes and then reads the current
' grid row into global fields and into other forms' fields. It then looks up the sal_mali row for
' the current Shamsi year, sets the number scale, and adds a new FrmFlag row. The four TextChanged
' handlers keep filter fragments in s3 to s6 up to date, and the toolbar handlers hand off to form
' routines. Option Compare Text makes comparisons such as NoeBarname = "Dehyari" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' s3 to s6 each hold either an empty string or a clause such as " and code_a='12'", built by
    ''' the matching TextChanged handler from TextBox1, 3, 5 and 7, with the value trimmed and its
    ''' quotes doubled.
    ''' </summary>
    Public s3 As String
    Public s4 As String
    Public s5 As String
    Public s6 As String

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''' entekhab dehyari''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub entakhab()
        ' dt99 holds the four-character year prefix of today's Shamsi date, dt4 the chosen
        ' sal_mali row, and dt5 that row's scale setting.
        Dim dt99 As String
        Dim dt4 As New DataTable
        Dim dt5 As DataTable
        Try
            ' In Dehyari mode the selection is refused while Bravara.ClsFunction.frmShow is True.
            ' Any exception from reading that flag is swallowed, so the selection then goes on as
            ' if the flag were False.
            If NoeBarname = "Dehyari" And Bravara.ClsFunction.frmShow = True Then
                ShowMessage(1, "بعلت باز بودن فرم ، انتخاب دهیاری امکان پذیر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception

        End Try


        ' An empty grid makes the whole method do nothing.
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' CurrentCell can be Nothing when no cell is current, and reading Selected then
                ' throws. The Catch shows the same "select a row" message, so both cases end the
                ' same way.
                If DataGridView1.CurrentCell.Selected = False Then
                    ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try


            ' This deletes the user's FrmFlag row while code_a to code_dy and id_salmali still
            ' hold the previous selection. It must run before those globals are overwritten below,
            ' because the insert near the end writes the flag again for the new codes.
            objDbfunctions.FunQry_sys(" delete from  FrmFlag where  CodeKarbar='" & SqlText(code) & "' and  FrmName='FormMali' and  salmali='" & SqlText(id_salmali) & "' and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "'  and  code_b='" & SqlText(code_b) & "'  and code_da='" & SqlText(code_da) & "' and  code_dy='" & SqlText(code_dy) & "'  ", ClsFunction.DataType.DataTable)
            ' When the picker form is open, the row goes only to that form: grid column 1 is the
            ' name, column 0 is code_dy, and columns 6 to 9 are code_a, code_sh, code_b and
            ' code_da. Its period is reset to "0" with an empty text, and this form closes without
            ' touching the globals below.
            If Form_entakhab_shand_a1.Visible = True Then
                Form_entakhab_shand_a1.TDeh.Text = Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")
                Form_entakhab_shand_a1.code_dy = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_entakhab_shand_a1.code_a = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_entakhab_shand_a1.code_sh = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_entakhab_shand_a1.code_b = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_entakhab_shand_a1.code_da = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_entakhab_shand_a1.id_salmali = "0"
                Form_entakhab_shand_a1.Tsal.Text = ""
                Me.Close()
                Exit Sub
            End If

            ' The same column layout fills the global codes, and those globals then drive every
            ' query below.
            code_dy = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_Main_mali_a1.ToolStripTextBox4.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            code_a = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            code_sh = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            code_b = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            code_da = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)

            SFrm_salmali.code_dy = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            SFrm_salmali.code_a = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            SFrm_salmali.code_sh = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            SFrm_salmali.code_b = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            SFrm_salmali.code_da = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)


            ' The old period label and name are cleared first, so they stay blank if no matching
            ' sal_mali row is found.
            Form_Main_mali_a1.ToolStripTextBox5.Text = ""
            NameSalmali = ""

            ' Each name has Persian yeh replaced by Arabic yeh before it is stored. Grid column 1
            ' is the local name, and columns 2 to 5 are the names for code_da, code_b, code_sh and
            ' code_a.
            name_dy = Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")
            name_shercat = "دهیاری " & Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")
            name_da = Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "ی", "ي")
            name_b = Replace(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), "ی", "ي")
            name_sh = Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), "ی", "ي")
            name_a = Replace(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString), "ی", "ي")
            ' Exceptions here are swallowed, so a failure in the mivirel or Bravara setup never
            ' stops the selection.
            Try
                If NoeBarname = "DehyariAnbar" Then

                    mivirel.Classfrm.DehestanName = Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "ی", "ي")
                    mivirel.Classfrm.BakhshName = Replace(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), "ی", "ي")
                    mivirel.Classfrm.ShahrestanName = Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), "ی", "ي")
                    mivirel.Classfrm.OstanName = Replace(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString), "ی", "ي")
                    mivirel.Classfrm.DehyariName = Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")
                    mivirel.Classfrm.IdSalmali = 0
                    mivirel.Classfrm.NameSalmali = ""
                    ' The combined key joins the five codes with slashes in order a/sh/b/da/dy.
                    ' For example, codes 1, 2, 3, 4 and 5 give "1/2/3/4/5".
                    mivirel.Classfrm.code_dy = code_a & "/" & code_sh & "/" & code_b & "/" & code_da & "/" & code_dy
                    mivirel.Classfrm.Name_dy = Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")

                End If

                If NoeBarname = "Dehyari" Then
                    Bravara.ClsFunction.code_dy = code_a & "/" & code_sh & "/" & code_b & "/" & code_da & "/" & code_dy
                    Bravara.ClsFunction.Name_dy = Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")
                    Bravara.ClsFunction.code_dya = code_dy
                    Bravara.ClsFunction.code_a = code_a
                    Bravara.ClsFunction.code_sh = code_sh
                    Bravara.ClsFunction.code_b = code_b
                    Bravara.ClsFunction.code_da = code_da

                    ' SetData runs only after all seven Bravara.ClsFunction code fields have been
                    ' assigned.
                    Bravara.ClsFunction.SetData()
                End If

            Catch ex As Exception

            End Try
            ' IdSalmali is set to 0 here and gets a real value later, once a period row is found.
            Try
                If NoeBarname = "Dehyari" Then
                    Bravara.Classfrm.DehestanName = Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "ی", "ي")
                    Bravara.Classfrm.BakhshName = Replace(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), "ی", "ي")
                    Bravara.Classfrm.ShahrestanName = Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), "ی", "ي")
                    Bravara.Classfrm.OstanName = Replace(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString), "ی", "ي")
                    Bravara.Classfrm.DehyariName = Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "ی", "ي")
                    Bravara.ClsFunction.IdSalmali = 0
                    Bravara.ClsFunction.NameSalmali = ""

                End If
            Catch ex As Exception

            End Try


            ' The form is hidden rather than closed, so it still exists while the modal main forms
            ' opened below are running.
            Me.Hide()
            ' MiladiToShamsi is given the server date dRemoteDate, and its first four characters
            ' are used as the year to match against the start of sal_mali.shoro.
            dt99 = Mid(Form_Main_mali_a1.MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            dt4 = New DataTable
            ' The subquery picks the highest code among sal_mali rows for these five codes whose
            ' shoro starts with dt99, and the outer query returns that row's code, name and payan.
            ' If no row starts in the current year, LodeSalmali runs instead.
            dt4 = objDbfunctions.FunQry(" SELECT code,name,payan  FROM sal_mali   where code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' and code in (SELECT max(code)  FROM sal_mali   where substring(shoro,1,4)='" & SqlText(dt99) & "' and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "')", ClsFunction.DataType.DataTable)
            If dt4.Rows.Count > 0 Then

                ' A code that is zero or not numeric also falls through to LodeSalmali.
                If Val(dt4.Rows(0)(0).ToString) > 0 Then
                    Form_Main_mali_a1.ToolStripTextBox5.Text = "سال مالی :" & RTrim(dt4.Rows(0)(1).ToString)
                    NameSalmali = "سال مالی :" & RTrim(dt4.Rows(0)(1).ToString)
                    id_salmali = CInt(RTrim(dt4.Rows(0)(0).ToString))




                    dt5 = New DataTable
                    dt5 = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & SqlText(id_salmali) & "'  and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                    ' TabileArgamBeMelion sets the divisor TagsimArgam and its label: 0 gives 1000
                    ' (thousand rials), 1 gives 1000000 (million rials), and 2 gives 1 (rials).
                    ' Any other value leaves the previous TagsimArgam and ArgaBe in place.
                    If dt5.Rows.Count > 0 Then
                        If Val(dt5.Rows(0)(0).ToString) = 0 Then
                            TagsimArgam = 1000
                            ArgaBe = "(ارقام به هزار ریال)"
                        End If
                        If Val(dt5.Rows(0)(0).ToString) = 1 Then
                            TagsimArgam = 1000000
                            ArgaBe = "(ارقام به میلیون ریال)"
                        End If
                        If Val(dt5.Rows(0)(0).ToString) = 2 Then
                            TagsimArgam = 1
                            ArgaBe = "(ارقام به ریال)"
                        End If
                    End If

                    SetHesabAsnadHogogi()

                    ' salmali is the year taken from the first four characters of payan, the third
                    ' column. For example, "1403/12/29" gives 1403. Val returns 0 for text that is
                    ' not numeric.
                    salmali = CInt(Val(Mid(Trim(dt4.Rows(0)(2).ToString), 1, 4)))
                    SetHesab99Deh()
                    set_code_bank()
                    Form_Main_mali_a1.setbodjedeh1401()
                    ' sal99 is recalculated on every selection. It is True for years after 1398
                    ' when NoeMali is 1, or for 1402 onward when NoeMali is 3. For example, 1400
                    ' with NoeMali 3 stays False.
                    sal99 = False
                    If salmali > 1398 And NoeMali = 1 Then
                        sal99 = True
                    End If

                    If salmali >= 1402 And NoeMali = 3 Then
                        sal99 = True
                    End If

                    ' Only for year 1403, two zirgroh_vabaste rows are added under group 8 for the
                    ' selected period and codes: budget code 10106 with code_m3 0, and 1010601
                    ' with code_m3 1. Each insert runs on its own connection from
                    ' ClsFunction.setcon, and any failure of either one is ignored.
                    If salmali = 1403 Then
                        Dim com As New SqlCommand
                        com.Connection = ClsFunction.setcon()
                        com.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values" + _
                                     "(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"

                        com.Parameters.AddWithValue("@code_boje", "10106")
                        com.Parameters.AddWithValue("@salmali", id_salmali)
                        com.Parameters.AddWithValue("@code_m", 1)
                        com.Parameters.AddWithValue("@code_m1", 1)
                        com.Parameters.AddWithValue("@code_m2", 6)
                        com.Parameters.AddWithValue("@code_m3", 0)

                        com.Parameters.AddWithValue("@name_m", "خرید تجهیزات اداری")
                        com.Parameters.AddWithValue("@sharh", "")
                        com.Parameters.AddWithValue("@gofl", 0)

                        com.Parameters.AddWithValue("@code_a", code_a)
                        com.Parameters.AddWithValue("@code_sh", code_sh)
                        com.Parameters.AddWithValue("@code_b", code_b)
                        com.Parameters.AddWithValue("@code_da", code_da)
                        com.Parameters.AddWithValue("@code_dy", code_dy)
                        com.Parameters.AddWithValue("@code_groh", 8)
                        com.Parameters.AddWithValue("@DateSabt", date_roze)

                        Try
                            com.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                        Dim comj As New SqlCommand
                        comj.Connection = ClsFunction.setcon()
                        comj.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values" + _
                                     "(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"

                        comj.Parameters.AddWithValue("@code_boje", "1010601")
                        comj.Parameters.AddWithValue("@salmali", id_salmali)
                        comj.Parameters.AddWithValue("@code_m", 1)
                        comj.Parameters.AddWithValue("@code_m1", 1)
                        comj.Parameters.AddWithValue("@code_m2", 6)
                        comj.Parameters.AddWithValue("@code_m3", 1)

                        comj.Parameters.AddWithValue("@name_m", "خرید تجهیزات اداری")
                        comj.Parameters.AddWithValue("@sharh", "")
                        comj.Parameters.AddWithValue("@gofl", 0)

                        comj.Parameters.AddWithValue("@code_a", code_a)
                        comj.Parameters.AddWithValue("@code_sh", code_sh)
                        comj.Parameters.AddWithValue("@code_b", code_b)
                        comj.Parameters.AddWithValue("@code_da", code_da)
                        comj.Parameters.AddWithValue("@code_dy", code_dy)
                        comj.Parameters.AddWithValue("@code_groh", 8)
                        comj.Parameters.AddWithValue("@DateSabt", date_roze)
                        Try
                            comj.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try

                    End If

                    ' This re-creates the FrmFlag row deleted at the start, now with code '0', the
                    ' new period id and the new five codes.
                    objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & SqlText(code) & "','FormMali','0','" & SqlText(id_salmali) & "','" & SqlText(code_a) & "','" & SqlText(code_sh) & "','" & SqlText(code_b) & "','" & SqlText(code_da) & "','" & SqlText(code_dy) & "')", ClsFunction.DataType.DataTable)

                    ' The main form is shown modally only when it is hidden and NoeBarname is
                    ' neither Dehyari nor DehyariAnbar. In both of those modes, other code paths
                    ' handle display.
                    If Form_Main_mali_a1.Visible = False And NoeBarname <> "Dehyari" And NoeBarname <> "DehyariAnbar" Then

                        Form_Main_mali_a1.ShowDialog()

                    End If
                    Try
                        If NoeBarname = "Dehyari" Then
                            ' The period id and name reach Bravara only at this point. Bravara's
                            ' main form is then opened modally if it is not already visible, and
                            ' errors are swallowed.
                            Bravara.ClsFunction.IdSalmali = RTrim(dt4.Rows(0)(0).ToString)
                            Bravara.ClsFunction.NameSalmali = "سال مالی :" & RTrim(dt4.Rows(0)(1).ToString)
                            If Bravara.Classfrm.SForm_main1.Visible = False Then
                                Bravara.Classfrm.SForm_main1.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                Else
                    LodeSalmali()
                End If


            Else
                LodeSalmali()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the value into text and doubles each single quote so it can go inside a quoted SQL
    ''' literal. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' Any exception thrown by entakhab is caught here and its message is shown.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' The selection works on the grid's current row, not on e.RowIndex.
        Try
            entakhab()
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Text that is empty or only spaces clears the fragment, so that field adds no filter.
        If Trim(TextBox1.Text) = "" Then
            s3 = ""
        Else
            s3 = " and code_a='" & Replace(Trim(TextBox1.Text), "'", "''") & "'"
        End If

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Trim(TextBox3.Text) = "" Then
            s4 = ""
        Else
            s4 = " and code_sh='" & Replace(Trim(TextBox3.Text), "'", "''") & "'"
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Trim(TextBox5.Text) = "" Then
            s5 = ""
        Else
            s5 = " and code_b='" & Replace(Trim(TextBox5.Text), "'", "''") & "'"
        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Trim(TextBox7.Text) = "" Then
            s6 = ""
        Else
            s6 = " and code_da='" & Replace(Trim(TextBox7.Text), "'", "''") & "'"
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The help page path is buffer followed by Helpe_Name and a fixed relative file, and
            ' any failure to start it is ignored.
            System.Diagnostics.Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3935.htm")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closing here disposes the form, unlike a successful selection, which only hides it.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        sabt()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        del()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        reset()
    End Sub
End Class
