' Lets the user open a gap in the sheet numbering of SoratAglam1 for the current year and filter
' codes taken from set_data: TextBox1 holds the number after which the gap starts and TextBox2
' holds how many numbers to skip. bar fills the grid with the existing numbers and dates, and
' ButtonX1_Click does the work. That handler first checks the six-digit limit and whether other
' users have the form open. It then takes an optional database backup and shifts the numbers in
' three tables in one transaction. Last, it writes a log row and calls bar again to reload the
' grid.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.Sql
Public Class Form_darj_sanad_khaliSoratRiz

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both text boxes: only digits and backspace get through, so Val on their text reads
    ''' just the typed number.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves to the count box, so the two boxes and the button can be reached from
    ''' the keyboard.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.TextBox2
        End If
        If e.KeyCode = Keys.F1 Then
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves on to the run button, and Up returns to the start number.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.ButtonX1
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = Me.TextBox1
        End If
    End Sub
    ''' <summary>
    ''' Resets the inputs, then lists the code_s and date_s of rows matching every current filter
    ''' field, sorted by number, so the user can see where a gap would go.
    ''' </summary>
    Private Sub bar()
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()
        Me.TextBox1.Focus()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select code_s,date_s from SoratAglam1 where salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_s ", ClsFunction.DataType.DataTable)
        Me.DataGridView1.DataSource = Nothing
        ' Columns are not generated from the table; the first two designed columns are bound by
        ' index, so the grid must keep at least two columns in that order.
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dt
        Me.DataGridView1.Columns(0).DataPropertyName = "code_s"
        Me.DataGridView1.Columns(1).DataPropertyName = "date_s"
        ' Clears the current cell so no row shows as selected after a reload; any exception from
        ' this is ignored.
        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Alternate rows get a light background before the first load.
    ''' </summary>
    Private Sub Form_shomaregozari_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
        Call bar()
    End Sub
    ''' <summary>
    ''' Returns 2 when at least one row with id above zero has a number equal to or above TextBox1's
    ''' value under the current filters, and 1 when none does.
    ''' </summary>
    Private Function shariyed() As Integer
        Dim count As Integer = 0
        Dim dAdapter As New SqlDataAdapter
        Dim dset As New DataSet
        dAdapter.SelectCommand = New SqlCommand
        dAdapter.SelectCommand.Connection = ClsFunction.setcon
        dAdapter.SelectCommand.CommandText = "SELECT id  FROM SoratAglam1 where salmali=@salmali and  (code_s  >= @code_s) and id > 0   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        dAdapter.SelectCommand.CommandType = CommandType.Text
        dAdapter.SelectCommand.Parameters.AddWithValue("@code_s", Val(TextBox1.Text).ToString)
        AddFilterParameters(dAdapter.SelectCommand)
        dAdapter.Fill(dset, "anbar")
        If dset.Tables("anbar").Rows.Count > 0 Then
            count = 2
        Else
            count = 1
        End If
        dset = Nothing
        Return count
    End Function
    ''' <summary>
    ''' Adds the six filter values as strings under the names that the SQL in shariyed and in the
    ''' renumbering batch expect, so the parameter names here and in that text must match.
    ''' </summary>
    Private Sub AddFilterParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a.ToString)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh.ToString)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b.ToString)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da.ToString)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy.ToString)
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' The highest number is taken across the whole year id only, not the other filter codes.
        ' Because maxcode is a string, the + converts it to a number. For example, a max of 999990
        ' plus a count of 15 gives 1000005, which passes 999999 and stops the run.
        Dim maxcode As String = Val(objDbfunctions.FunQry("select max(code_s) from SoratAglam1 where salmali=" & set_data.id_salmali.ToString & " ", ClsFunction.DataType.Int32).ToString)
        If maxcode + Val(TextBox2.Text) > 999999 Then
            Pmsgbox.ShowMessage(1, "شماره برگه بزرگتر از 6 رقم می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt_query As New DataTable
        ' Looks for other users, not the current one, with the same form and filters flagged as
        ' open. If any are found, their names are joined with " / " and the run stops.
        dt_query = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and   CodeKarbar <>" & set_data.code & " and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_query.Rows.Count > 0 Then
            Dim namkarbar As String = ""
            For loop_query As Integer = 0 To dt_query.Rows.Count - 1
                If loop_query = 0 Then
                    namkarbar = Trim(dt_query.Rows(loop_query)("NameKarbar").ToString)
                Else
                    namkarbar = namkarbar & " / " & Trim(dt_query.Rows(loop_query)("NameKarbar").ToString)
                End If
            Next
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & namkarbar & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim count As String
        ' Both boxes must be non-blank. Since the TextChanged handlers clear a lone 0, neither
        ' value can be zero here.
        If Not Trim(TextBox1.Text) = "" And Not Trim(TextBox2.Text) = "" Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه خالی درج شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                Try
                    Dim dt_Backup As New DataTable
                    ' A backup is taken only when samat has PakupVaSanad='1' for these filter
                    ' codes.
                    dt_Backup = objDbfunctions.FunQry(" select PakupVaSanad from samat where  PakupVaSanad='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dt_Backup.Rows.Count > 0 Then
                        Dim backup As String = ""
                        If set_data.name_shercat = "شهرداری lanronor" Then

                            ' The server name is the part of DataSource before the first
                            ' backslash. If it differs from this machine, the file goes through
                            ' the server's share; otherwise it goes under set_data.buffer. With no
                            ' backslash the whole DataSource is the server's name.
                            If Not ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) = My.Computer.Name Then

                                ' The file name chains the user code, code_dy, year id, both
                                ' inputs, the database name, the date parts cut from date_roze at
                                ' positions 1-4, 6-2 and 9-2, and the hour, minute and second
                                ' separated by backticks.
                                backup = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_dataMali\Sys\DarjSanadBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            Else
                                backup = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\DarjSanadBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(Form_Main_mali_a1.date_r, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            End If
                        Else
                            ' Same choice of share or local folder as above, with backup_data as
                            ' the folder instead of backup_dataMali.
                            If Not ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) = My.Computer.Name Then
                                backup = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_data\Sys\DarjSanadBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            Else
                                backup = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\DarjSanadBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(Form_Main_mali_a1.date_r, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            End If
                        End If
                        ' Any failure here is caught and ignored, so the renumbering below still
                        ' runs without a backup.
                        Dim cmd As SqlCommand = New SqlCommand(backup, Fensaro.set_data.con)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception

                End Try

                count = ""
                ' The batch moves every number strictly above TextBox1's value up by the count.
                ' For example, a start of 5 and a count of 3 turns 6 into 9 and 7 into 10, leaving
                ' 6, 7 and 8 free. SoratAglam2 gets the same shift, and sanad2 shifts the sh_atf
                ' references of matching noe_atf rows, so links to the shifted numbers stay in
                ' step.
                count = count & " update SoratAglam1 set code_s=code_s+@count where code_s  > @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                count = count & " update SoratAglam2 set code_s=code_s+@count where code_s  > @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                count = count & " update sanad2 set sh_atf=sh_atf+@count where noe_atf=N'صورت اقلام' and  sh_atf  > @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

                Dim commad_insertDB As SqlClient.SqlCommand
                commad_insertDB = New SqlClient.SqlCommand
                commad_insertDB.Connection = ClsFunction.setcon
                commad_insertDB.CommandText = count
                commad_insertDB.CommandType = CommandType.Text
                ' The count goes in as a number for the addition, while the start number goes in
                ' as its string form.
                commad_insertDB.Parameters.AddWithValue("@count", Val(TextBox2.Text))
                commad_insertDB.Parameters.AddWithValue("@code_s", Val(TextBox1.Text).ToString)
                AddFilterParameters(commad_insertDB)
                ' If the batch fails, it is rolled back, a message is shown, and the log row and
                ' the grid refresh below are skipped.
                Dim tran As SqlTransaction = commad_insertDB.Connection.BeginTransaction()
                commad_insertDB.Transaction = tran
                Try : commad_insertDB.ExecuteNonQuery()
                    tran.Commit()
                Catch ex As Exception
                    ' Rollback runs only while the transaction still holds its connection, since
                    ' calling it once Connection is Nothing would raise a second error inside the
                    ' handler.
                    If tran.Connection IsNot Nothing Then tran.Rollback()
                    Pmsgbox.ShowMessage(1, "درج برگه انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' Records the user, the start number, the count, the day and the time shown on the
                ' main form in g_karbaran. Quotes in the text values are doubled.
                objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali)values( " & Val(set_data.code) & " , '" & Trim(set_data.name_karbar).Replace("'", "''") & "' , 'برگه' , " & Val(TextBox1.Text) & " , '" & Trim(TextBox2.Text).Replace("'", "''") & "' , 'درج برگه' , '" & Convert.ToString(set_data.date_roze).Replace("'", "''") & "' , '" & Trim(Form_Main_mali_a1.ToolStripTextBox2.Text).Replace("'", "''") & "',''," & Val(set_data.id_salmali) & " ) ")
                Call bar()

            End If


        Else
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Entering any cell selects its whole row; an error, such as when there is no current row, is
    ''' ignored.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try : DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' A lone 0 is cleared so that zero cannot be entered as a start number.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A lone 0 is cleared so that a count of zero cannot reach the update.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "0" Then
            TextBox2.Clear()
        End If
    End Sub

End Class
