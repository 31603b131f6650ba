' Records which level 1 to 5 codes a user may report on, then sends printing to the right report
' routine. F1settings reads the logged-in user's UserD rows for each Sath level from 1 to 5. For
' each level it sets the matching single-selection field and turns the five selection buttons on
' or off. It then bulk-inserts the user's codes into dbo.dehyarientekab under one shared Id held
' in IdDeh. The Add* methods insert one row the same way from the IdO, IdSh, IdB, IdD and IdA
' fields. Print, reached by F7, branches on ComboBox8, and one branch reads back the rows stored
' under IdDeh.
Imports System.Data.SqlClient
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Sub F1settings(ByVal UserId As String)
        ' Clearing these four fields means a level keeps a code only when the user has exactly one
        ' UserD row at that level.
        IdO = ""
        IdSh = ""
        IdB = ""
        IdD = ""

        Dim r1, r2, r3, r4, r5 As DataTable
        r1 = New DataTable : r2 = New DataTable : r3 = New DataTable : r4 = New DataTable : r5 = New DataTable
        ' The filter uses set_data.user_Id with single quotes doubled, so the value stays inside
        ' the SQL string literal.
        r1 = objDbfunctions.FunQrychekad_Sys(" select code_a from UserD where  Id='" & Replace(set_data.user_Id, "'", "''") & "'   and Sath=1  ", ClsFunction.DataType.DataTable)

        ' One level-1 row fixes IdO and disables the level-1 dialog button. Several rows enable it
        ' so the user can choose, and no rows disable it.
        If r1.Rows.Count = 1 Then
            IdO = r1.Rows(0)(0).ToString
            BtnHesabDeh.Enabled = False

        Else
            If r1.Rows.Count > 1 Then BtnHesabDeh.Enabled = True
            If r1.Rows.Count < 1 Then BtnHesabDeh.Enabled = False

        End If

        ' Level-1 rows are written only when there is exactly one of them. Levels 2 to 5 below
        ' write whenever at least one row exists.
        If r1.Rows.Count = 1 Then
            ' IdDeh "0" means no Id has been allocated yet, and the next Id is max(Id)+1. For
            ' example, a max of 41 gives "42". On an empty table max returns NULL, ToString gives
            ' "" and Val gives 0, so IdDeh becomes "1". Once set, every later batch in this call
            ' reuses it, so all of the user's rows share one Id.
            If IdDeh = "0" Then
                Dim rID As New DataTable
                rID = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab ", ClsFunction.DataType.DataTable)
                If rID.Rows.Count > 0 Then
                    IdDeh = (Val(rID.Rows(0)(0).ToString) + 1).ToString
                Else
                    IdDeh = "1"
                End If
            End If
            ' Clearing first stops rows from an earlier batch being sent a second time.
            dtIdDeh.Rows.Clear()
            Dim i As Integer = 0
            For i = 0 To r1.Rows.Count - 1
                ' Row layout is the Id, then five codes from code_a down to code_dy, then five
                ' flags that are True up to this row's level, then the level as text. Level 1
                ' fills only code_a and the first flag.
                dtIdDeh.Rows.Add(IdDeh, r1.Rows(i).Item("code_a").ToString.Trim, "", "", "", "", True, False, False, False, False, "1")
            Next

            ' With no ColumnMappings, SqlBulkCopy matches columns by position, so the column order
            ' of dtIdDeh must match dbo.dehyarientekab.
            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                ' Any exception from the write is shown to the user.
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

        End If

        r2 = objDbfunctions.FunQrychekad_Sys(" select code_sh,code_a from UserD where  Id='" & Replace(set_data.user_Id, "'", "''") & "'   and Sath=2 ", ClsFunction.DataType.DataTable)
        ' One level-2 row fixes IdSh and disables both the level-1 and level-2 buttons, overriding
        ' what the level-1 block decided.
        If r2.Rows.Count = 1 Then
            IdSh = r2.Rows(0)(0).ToString.Trim
            ButtonX1.Enabled = False
            BtnHesabDeh.Enabled = False
        Else
            ' Several level-2 rows, or none while level 1 has rows, leave the level-2 choice open.
            ' For example, one level-1 row and no level-2 rows leave BtnHesabDeh disabled and
            ' ButtonX1 enabled.
            If (r2.Rows.Count > 1) Or ((r2.Rows.Count < 1) And r1.Rows.Count > 0) Then
                ButtonX1.Enabled = True
            End If
            ' No rows at either level means neither selection dialog can be opened.
            If (r2.Rows.Count < 1) And (r1.Rows.Count < 1) Then
                ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
            End If
        End If


        If r2.Rows.Count > 0 Then
            If IdDeh = "0" Then
                Dim rID As New DataTable
                rID = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab ", ClsFunction.DataType.DataTable)
                If rID.Rows.Count > 0 Then
                    IdDeh = (Val(rID.Rows(0)(0).ToString) + 1).ToString
                Else
                    IdDeh = "1"
                End If
            End If
            dtIdDeh.Rows.Clear()
            Dim i As Integer = 0
            For i = 0 To r2.Rows.Count - 1
                ' Level 2 fills code_a and code_sh and sets the first two flags.
                dtIdDeh.Rows.Add(IdDeh, r2.Rows(i).Item("code_a").ToString.Trim, r2.Rows(i).Item("code_sh").ToString.Trim, "", "", "", True, True, False, False, False, "2")
            Next

            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

        End If


        r3 = objDbfunctions.FunQrychekad_Sys(" select code_b,code_sh,code_a  from UserD where  Id='" & Replace(set_data.user_Id, "'", "''") & "'   and Sath=3 ", ClsFunction.DataType.DataTable)
        ' Each level block follows the same rule: one row fixes that level's code and disables its
        ' own button and all higher-level buttons. The blocks run in order, so the deepest level
        ' with a single row decides the final state.
        If r3.Rows.Count = 1 Then
            IdB = r3.Rows(0)(0).ToString.Trim
            ButtonX2.Enabled = False
            ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
        Else
            ' If levels 1 to 3 all have no rows, the else branch disables all three buttons.
            ' Carried through all five blocks, a user with no UserD rows ends with every selection
            ' button disabled.
            If (r3.Rows.Count > 1) Or ((r3.Rows.Count < 1) And ((r2.Rows.Count > 0) Or (r1.Rows.Count > 0))) Then
                ButtonX2.Enabled = True
            Else
                ButtonX2.Enabled = False
                ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
            End If

        End If


        If r3.Rows.Count > 0 Then
            If IdDeh = "0" Then
                Dim rID As New DataTable
                rID = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab ", ClsFunction.DataType.DataTable)
                If rID.Rows.Count > 0 Then
                    IdDeh = (Val(rID.Rows(0)(0).ToString) + 1).ToString
                Else
                    IdDeh = "1"
                End If
            End If
            dtIdDeh.Rows.Clear()
            Dim i As Integer = 0
            For i = 0 To r3.Rows.Count - 1
                ' Level 3 adds code_b and a third True flag.
                dtIdDeh.Rows.Add(IdDeh, r3.Rows(i).Item("code_a").ToString.Trim, r3.Rows(i).Item("code_sh").ToString.Trim, r3.Rows(i).Item("code_b").ToString.Trim, "", "", True, True, True, False, False, "3")
            Next

            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

        End If


        r4 = objDbfunctions.FunQrychekad_Sys(" select code_da,code_b,code_sh,code_a  from UserD where  Id='" & Replace(set_data.user_Id, "'", "''") & "'   and Sath=4 ", ClsFunction.DataType.DataTable)
        ' One level-4 row fixes IdD and disables the buttons for levels 1 to 4.
        If r4.Rows.Count = 1 Then
            IdD = r4.Rows(0)(0).ToString.Trim
            ButtonX3.Enabled = False
            ButtonX2.Enabled = False
            ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
        Else
            ' ButtonX3 stays usable when several level-4 rows exist, or when there are none but
            ' some higher level has rows.
            If (r4.Rows.Count > 1) Or ((r4.Rows.Count < 1) And ((r3.Rows.Count > 0) Or (r2.Rows.Count > 0) Or (r1.Rows.Count > 0))) Then
                ButtonX3.Enabled = True
            Else
                ButtonX2.Enabled = False
                ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
                ButtonX3.Enabled = False
            End If

        End If


        If r4.Rows.Count > 0 Then
            If IdDeh = "0" Then
                Dim rID As New DataTable
                rID = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab ", ClsFunction.DataType.DataTable)
                If rID.Rows.Count > 0 Then
                    IdDeh = (Val(rID.Rows(0)(0).ToString) + 1).ToString
                Else
                    IdDeh = "1"
                End If
            End If
            dtIdDeh.Rows.Clear()
            Dim i As Integer = 0
            For i = 0 To r4.Rows.Count - 1
                ' Level 4 fills every code except code_dy and leaves only the last flag False.
                dtIdDeh.Rows.Add(IdDeh, r4.Rows(i).Item("code_a").ToString.Trim, r4.Rows(i).Item("code_sh").ToString.Trim, r4.Rows(i).Item("code_b").ToString.Trim, r4.Rows(i).Item("code_da").ToString.Trim, "", True, True, True, True, False, "4")
            Next

            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

        End If


        r5 = objDbfunctions.FunQrychekad_Sys(" select code_dy,code_da,code_b,code_sh,code_a  from UserD where  Id='" & Replace(set_data.user_Id, "'", "''") & "'   and Sath=5 ", ClsFunction.DataType.DataTable)
        ' One level-5 row disables all five buttons. No single-selection field is set for this
        ' level.
        If r5.Rows.Count = 1 Then
            ButtonX4.Enabled = False
            ButtonX2.Enabled = False
            ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
            ButtonX3.Enabled = False
        Else
            ' A user whose only rows are at lower levels still gets ButtonX4 enabled here, because
            ' any non-empty level above counts.
            If (r5.Rows.Count > 1) Or ((r5.Rows.Count < 1) And ((r4.Rows.Count > 0) Or (r3.Rows.Count > 0) Or (r2.Rows.Count > 0) Or (r1.Rows.Count > 0))) Then
                ButtonX4.Enabled = True
            Else
                ButtonX4.Enabled = False
                ButtonX2.Enabled = False
                ButtonX1.Enabled = False : BtnHesabDeh.Enabled = False
                ButtonX3.Enabled = False
            End If

        End If

        If r5.Rows.Count > 0 Then
            If IdDeh = "0" Then
                Dim rID As New DataTable
                rID = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab ", ClsFunction.DataType.DataTable)
                If rID.Rows.Count > 0 Then
                    IdDeh = (Val(rID.Rows(0)(0).ToString) + 1).ToString
                Else
                    IdDeh = "1"
                End If
            End If
            dtIdDeh.Rows.Clear()
            Dim i As Integer = 0
            For i = 0 To r5.Rows.Count - 1
                ' A level-5 row carries the full code path and sets all five flags.
                dtIdDeh.Rows.Add(IdDeh, r5.Rows(i).Item("code_a").ToString.Trim, r5.Rows(i).Item("code_sh").ToString.Trim, r5.Rows(i).Item("code_b").ToString.Trim, r5.Rows(i).Item("code_da").ToString.Trim, r5.Rows(i).Item("code_dy").ToString.Trim, True, True, True, True, True, "5")
            Next

            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

        End If
    End Sub

    ''' <summary>
    ''' Writes one level-1 row for IdO. It allocates IdDeh first when it is still "0", using the
    ''' same max(Id)+1 rule as F1settings.
    ''' </summary>
    Sub AddOstan()

        If IdDeh = "0" Then
            Dim rID As New DataTable
            rID = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab ", ClsFunction.DataType.DataTable)
            If rID.Rows.Count > 0 Then
                IdDeh = (Val(rID.Rows(0)(0).ToString) + 1).ToString
            Else
                IdDeh = "1"
            End If
        End If
        Dim r1 As New DataTable
        dtIdDeh.Rows.Clear()
        ' The row layout matches the level-1 rows written by F1settings.
        dtIdDeh.Rows.Add(IdDeh, IdO, "", "", "", "", True, False, False, False, False, "1")

        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            Try
                bulkCopy.WriteToServer(dtIdDeh)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Writes a level-2 row from IdO and IdSh under the current IdDeh without allocating one. IdDeh
    ''' should therefore already be set, as F1settings or AddOstan do when it is "0".
    ''' </summary>
    Sub AddShahrestan()

        dtIdDeh.Rows.Clear()
        dtIdDeh.Rows.Add(IdDeh, IdO, IdSh, "", "", "", True, True, False, False, False, "2")

        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            Try
                ' A write error is caught here and no message is shown, unlike in AddOstan and
                ' AddDehyari.
                bulkCopy.WriteToServer(dtIdDeh)
            Catch ex As Exception
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Writes a level-3 row from IdO, IdSh and IdB under the current IdDeh. Any write error is
    ''' caught without a message.
    ''' </summary>
    Sub AddBakhsh()

        dtIdDeh.Rows.Clear()
        dtIdDeh.Rows.Add(IdDeh, IdO, IdSh, IdB, "", "", True, True, True, False, False, "3")
        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            Try
                bulkCopy.WriteToServer(dtIdDeh)
            Catch ex As Exception
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Writes a level-4 row that adds IdD to the codes used by AddBakhsh, under the current IdDeh.
    ''' Any write error is caught without a message.
    ''' </summary>
    Sub AddDehestan()

        dtIdDeh.Rows.Clear()
        dtIdDeh.Rows.Add(IdDeh, IdO, IdSh, IdB, IdD, "", True, True, True, True, False, "4")

        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            Try
                bulkCopy.WriteToServer(dtIdDeh)
            Catch ex As Exception
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Writes a level-5 row with IdA in the code_dy position and all five flags True. A write error
    ''' is shown to the user.
    ''' </summary>
    Sub AddDehyari()

        dtIdDeh.Rows.Clear()
        dtIdDeh.Rows.Add(IdDeh, IdO, IdSh, IdB, IdD, IdA, True, True, True, True, True, "5")

        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            Try
                bulkCopy.WriteToServer(dtIdDeh)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Opens the level-1 selection dialog modally. Only this dialog has Noe set before showing. The
    ''' caption is padded with 34 spaces in ApplicationName.
    ''' </summary>
    Private Sub BtnHesabDeh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHesabDeh.Click
        Frm_EntakhabGozareshOstan.Text = "انتخاب استان"
        Frm_EntakhabGozareshOstan.Noe = "Ostan"
        Frm_EntakhabGozareshOstan.OfficeFormAdorner1.ApplicationName = Space(34) & "انتخاب استان"
        Frm_EntakhabGozareshOstan.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the level-2 selection dialog modally with a caption padded by 34 spaces.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Frm_EntakhabGozareshSharstan.Text = "انتخاب شهرستان"
        Frm_EntakhabGozareshSharstan.OfficeFormAdorner1.ApplicationName = Space(34) & "انتخاب شهرستان"
        Frm_EntakhabGozareshSharstan.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the level-3 selection dialog modally in the same way.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Frm_EntakhabGozareshBakhsh1.Text = "انتخاب بخش"
        Frm_EntakhabGozareshBakhsh1.OfficeFormAdorner1.ApplicationName = Space(34) & "انتخاب بخش"
        Frm_EntakhabGozareshBakhsh1.ShowDialog()

    End Sub

    ''' <summary>
    ''' The level-4 dialog pads its caption with 50 spaces instead of 34.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click

        Frm_EntakhabGozareshDehstan.Text = "انتخاب دهستان"
        Frm_EntakhabGozareshDehstan.OfficeFormAdorner1.ApplicationName = Space(50) & "انتخاب دهستان"
        Frm_EntakhabGozareshDehstan.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the level-5 selection dialog modally with a caption padded by 50 spaces.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Frm_EntakhabGozareshDehyari1.Text = "انتخاب دهیاری"
        Frm_EntakhabGozareshDehyari1.OfficeFormAdorner1.ApplicationName = Space(50) & "انتخاب دهیاری"
        Frm_EntakhabGozareshDehyari1.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and F7 prints. The form's KeyDown only sees keys pressed while a
    ''' child control has focus if KeyPreview is on.
    ''' </summary>
    Private Sub Frm_GozareshTajmi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F7 Then Me.Print()
    End Sub
    ''' <summary>
    ''' Sets noe_print to "n" and then runs the report that matches ComboBox8's index. With no
    ''' selection (index -1), nothing is printed.
    ''' </summary>
    Private Sub Print()
        noe_print = "n"
        If ComboBox8.SelectedIndex = 0 Then
            ' CDbl throws if id_salmali is not numeric. Values below 1402 use print1 and all
            ' others use print11402.
            If CDbl(set_data.id_salmali) < 1402 Then
                print1()
            Else
                print11402()

            End If
        End If
        If ComboBox8.SelectedIndex = 1 Then
            print_asli2()
        End If
        If ComboBox8.SelectedIndex = 2 Then
            ' Picks print3_2 or print3_4 depending on whether cT1 shows its second or first item.
            ' Any other text prints nothing.
            If Trim(cT1.Text) = Trim(cT1.Items(1)) Then
                print3_2()
            End If
            If Trim(cT1.Text) = Trim(cT1.Items(0)) Then
                print3_4()
            End If

        End If
        If ComboBox8.SelectedIndex = 3 Then
            ' Zeroing first means the early Exit Sub below leaves all five codes at zero instead
            ' of stale values.
            code_a = 0
            code_sh = 0
            code_b = 0
            code_da = 0
            code_dy = 0
            Dim r2 As DataTable
            r2 = New DataTable
            ' Reads back the selection stored under IdDeh, keeping only rows whose code_dy is
            ' present and not "0".
            r2 = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where  code_dy<>'' and code_dy is not null and  Id='" & Replace(IdDeh, "'", "''") & "' and code_dy<>'0' ", ClsFunction.DataType.DataTable)
            ' Exactly one such row must exist. Zero or several rows show an error and stop before
            ' Form_moro_asnad opens.
            If r2.Rows.Count <> 1 Then
                Pmsgbox.ShowMessage(1, "لطفا فقط یک دهیاری انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            ' Columns are read by position, so they follow the order of the select list: code_a,
            ' code_sh, code_b, code_da, code_dy.
            code_a = r2.Rows(0)(0).ToString.Trim
            code_sh = r2.Rows(0)(1).ToString.Trim
            code_b = r2.Rows(0)(2).ToString.Trim
            code_da = r2.Rows(0)(3).ToString.Trim
            code_dy = r2.Rows(0)(4).ToString.Trim

            ' The report form is opened modally after the five codes are set.
            Form_moro_asnad.ShowDialog()
        End If

        If ComboBox8.SelectedIndex = 4 Then
            PrintBank()
        End If

        If ComboBox8.SelectedIndex = 5 Then
            PrintAmar()
        End If

        If ComboBox8.SelectedIndex = 6 Then
            PrintAmalgarMahane()
        End If
    End Sub

End Class
