' Partial form code that prints and exports ledger reports for accounts picked in the modal form
' Form_entakhab_hasab_moein, and checks the current user's access to each account first. The
' shared fields g, k and m hold the current account codes. The batch print and Excel export loops
' overwrite these codes from each ticked grid row. print and ToolStripButton9 check whatever codes
' are held when they run. Every action repeats one query on DatstrasiHesab, and finding any row
' there means the account is blocked. Report output is delegated to Form_Show_Dafater and
' ClsFunction.
Option Compare Text
Imports System.Data.SqlClient
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Partial Public Class Form_Daftare_Moen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the account picker modally with noe set to 1. Because ShowDialog blocks until the
    ''' picker closes, noe is 1 only while the picker is open and is back to 0 afterwards.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        noe = 1
        Form_entakhab_hasab_moein.ShowDialog()
        noe = 0
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Mirrors every edit of TextBox1 into TextBox2, so TextBox2 always shows the same text.
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then


        End If
    End Sub


    ''' <summary>
    ''' Prints the report for the account already chosen, using the g, k and m values currently
    ''' held. It stops with an error message if no account text is shown or if the access query
    ''' finds a restriction.
    ''' </summary>
    Private Sub print()

        If Trim(TextBox6.Text) = "" Then
            ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا" _
                                  , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                               , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable
        ' Any row means access is denied. A row matches either at the level above (code_m = 0),
        ' which blocks every account under g/k, or at this exact account (code_t = 0). For
        ' example, with g=1, k=2 and m=3, a row 1/2/0 blocks the account, and a row 1/2/3 with
        ' code_t 0 also blocks it.
        dt = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "' and  " & _
                                   "(('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) " & _
                                   "or ('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا" _
                                , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                                , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The first argument False distinguishes this single interactive print from the batch loop
        ' in ToolStripButton4, which passes True.
        Form_Show_Dafater.print(False, False, "")
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' Shared key handler for most controls on the form, so F9 and F6 work wherever the focus is.
    ''' F9 runs nomayash and F6 runs print.
    ''' </summary>
    Private Sub CheckBoxX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox6.KeyUp, BindingNavigator1.KeyUp, TextBox7.KeyUp, TextBox3.KeyUp, TextBox1.KeyUp, TextBox4.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp, TextBox2.KeyUp, ButtonX5.KeyUp, CheckBoxX1.KeyUp, TextBox8.KeyUp, TextBox9.KeyUp
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
    End Sub

    ''' <summary>
    ''' Clears noe before reset so the form returns to its normal mode.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        noe = 0
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is built from set_data.buffer. Any failure to start it, such as a
            ' missing file, is swallowed, so the button then does nothing.
            System.Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page579.htm")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Batch print: every row ticked in column 7 of the picker grid is access-checked and printed
    ''' in turn. Nothing happens if the grid has no rows or if the user answers No to the
    ''' confirmation.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Form_entakhab_hasab_moein.DataGridView1.RowCount < 1 Then Exit Sub
        If ShowMessage(1, "آیا می خواهید چاپ انجام شود؟", "پیغام" _
                              , Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question _
                           , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim chap_shode As Boolean = False
        For i As Integer = 0 To Form_entakhab_hasab_moein.DataGridView1.RowCount - 1
            ' Columns 4, 5 and 6 hold the three account codes, and Val turns blank or non-numeric
            ' text into 0.
            If Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(7).Value = True Then
                g = Val(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(4).Value.ToString)
                k = Val(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(5).Value.ToString)
                m = Val(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(6).Value.ToString)
                Dim dt As New DataTable
                dt = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "'" & _
                    " and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) " & _
                                           "or ('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then
                    ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا" _
                                          , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                                          , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Leaves the whole loop at the first blocked account. Accounts printed before
                    ' it stay printed, and the completion message is not shown.
                    Exit Sub
                End If
                ' The print reads the account from TextBox5 and TextBox6, so they are filled from
                ' columns 0 and 1 before each print.
                TextBox5.Text = Trim(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(0).Value.ToString)
                TextBox6.Text = Trim(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(1).Value.ToString)
                Form_Show_Dafater.print(True, False, "")
                chap_shode = True
            End If
        Next
        ' chap_shode is still False only when no row was ticked, so this error message means
        ' nothing was selected.
        If chap_shode = False Then
            ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا" _
                        , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                     , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ShowMessage(1, "چاپ به اتمام رسید", "پیغام" _
                , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information _
                 , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    Private Sub GroupPanel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupPanel2.Click
    End Sub
    ''' <summary>
    ''' Exports each ticked account to Excel, using the same access check as batch printing. If
    ''' nothing is ticked, it falls back to the account currently shown on the form.
    ''' </summary>
    Sub ErsalExcil()
        SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.Title = "ارسال به اکسل"
        Dim anjam_shode As Boolean = False

        Try
            ' Moves the grid's position and current column before the rows are read. Any failure
            ' here is ignored so the export still runs.
            Form_entakhab_hasab_moein.DataGridView1.Row = -2
            Form_entakhab_hasab_moein.DataGridView1.CurrentColumn = Form_entakhab_hasab_moein.DataGridView1.RootTable.Columns(1)

        Catch ex As Exception

        End Try

        Try
            For i As Integer = 0 To Form_entakhab_hasab_moein.DataGridView1.RowCount - 1
                Me.SaveFileDialog1.FileName = ""
                If Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(7).Value = True Then
                    ' As with printing, each ticked account is checked for access before exporting.
                    g = Val(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(4).Value.ToString)
                    k = Val(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(5).Value.ToString)
                    m = Val(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(6).Value.ToString)
                    Dim dt As New DataTable
                    dt = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "'" & _
                        " and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) " & _
                                               "or ('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا" _
                                              , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                                              , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    TextBox5.Text = Trim(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(0).Value.ToString)
                    TextBox6.Text = Trim(Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(1).Value.ToString)
                    ' db_show refreshes dtxeil for the account just placed in TextBox5 and
                    ' TextBox6. The export reads dtxeil, so this order must be kept.
                    Form_Show_Dafater.db_show()
                    ' Columns 1 and 0 give the account name text passed to the workbook export.
                    ClsFunction.ExportToExceDaftar(dtxeil, "", Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(1).Value.ToString.Trim, Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim)

                    anjam_shode = True
                End If
            Next
        Catch ex As Exception
            ' Any exception during the loop ends the export after showing its message. Files
            ' already written remain, and no summary is shown.
            ShowMessage(1, ex.Message, "خطا" _
                        , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                     , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Fallback when no row was ticked: exports the account shown in TextBox5 and TextBox6,
        ' provided g was set above 0. This path uses the g value left from earlier and runs no
        ' access query. Because And does not short-circuit, all three conditions are evaluated.
        If anjam_shode = False And TextBox5.Text <> "" And g > 0 Then
            Form_Show_Dafater.db_show()
            ClsFunction.ExportToExceDaftar(dtxeil, "", TextBox6.Text.Trim, TextBox5.Text.Trim)
            anjam_shode = True
        End If
        ' anjam_shode being False here means neither a ticked row nor the fallback produced an
        ' export.
        If anjam_shode = False Then
            ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا" _
                        , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                     , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ShowMessage(1, "ارسال به اکسل به اتمام رسید", "پیغام" _
                , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information _
                 , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Runs the access check for the current g, k and m. If no restriction is found, it opens
    ''' SplashScreen1 modally with noe set to 21, and that screen performs the work.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "' and  " & _
                                   "(('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) " & _
                                   "or ('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا" _
                                , Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error _
                                , Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_entakhab_hasab_moein.DataGridView1.RowCount < 1 Then
        End If
        SplashScreen1.noe = 21 : SplashScreen1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints the report for every account through printMoeinHame. Unlike the other actions, it
    ''' runs no access query in this form first.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Form_Show_Dafater.printMoeinHame(False, False, "")
    End Sub
End Class
