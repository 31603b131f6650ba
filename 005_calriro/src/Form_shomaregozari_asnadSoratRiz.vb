' Renumbers the sheet numbers (code_s) of one fiscal year (id_salmali) and one scope (code_a,
' code_sh, code_b, code_da, code_dy), and keeps SoratAglam1, SoratAglam2 and the matching sanad2
' rows (sh_atf) in step. bar loads the grid with the current numbers and dates and resets the
' inputs: TextBox1 holds a from number and TextBox2 an offset. ButtonX1 either shifts every number
' at or above the from number by the offset, or, with no offset, closes the gaps so the numbers
' run consecutively. ShomreDate instead rebuilds the sequence in date_s order. Both paths stop if
' FrmFlagShow shows another user for the same scope, try a BACKUP DATABASE whose errors are
' ignored, and call bar at the end.
Option Compare Text
Imports System.Data.SqlClient
Public Class Form_shomaregozari_asnadSoratRiz

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both text boxes: any key other than a digit or Backspace is swallowed by replacing
    ''' KeyChar with Chr(0), so typed input stays a plain non-negative whole number for the Val
    ''' calls later on.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox1.KeyPress
        If Not (IsNumeric(e.KeyChar)) And Not (e.KeyChar = vbBack) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter or Down moves focus forward, from the from-number box to the offset box;
        ' TextBox2_KeyDown continues the chain to ButtonX1 and takes Up back to TextBox1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox2
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = ButtonX1
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
        End If
    End Sub

    ''' <summary>
    ''' Resets the form after load and after each renumbering: both inputs are emptied and the grid
    ''' is rebound to SoratAglam1's numbers and dates for the current fiscal year and scope, sorted
    ''' by number.
    ''' </summary>
    Private Sub bar()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox1.Focus()
        Dim tb_shomarezar As New DataTable
        tb_shomarezar = objDbfunctions.FunQry("select code_s,date_s from SoratAglam1 where salmali=" & id_salmali.ToString & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_s ", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        ' With AutoGenerateColumns off, the grid keeps its designer columns, and the first two are
        ' bound by index below, so the grid must already hold at least two columns.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = tb_shomarezar
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date_s"
        ' Clearing CurrentCell leaves no row selected after binding; any exception, such as one
        ' from an empty grid, is swallowed.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_shomaregozari_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The alternating row colour is set before the first bar call so the first load is already
        ' striped.
        Dim Style As New DataGridViewCellStyle
        Style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = Style
        bar()

        If code = 110 Then


        Else

        End If
    End Sub

    ''' <summary>
    ''' Returns 2 when at least one SoratAglam1 row in scope with id &gt; 0 has code_s at or above
    ''' the number in TextBox1, and 1 otherwise; the initial 0 is replaced on every path that
    ''' completes. Example: with sheets 1 to 10 and 5 typed, rows 5 to 10 match, so the result is 2.
    ''' </summary>
    Private Function shariyed() As Integer
        shariyed = 0

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        da.SelectCommand.CommandText = "SELECT id  FROM SoratAglam1 where salmali='" & id_salmali.ToString & "' and  (code_s  >= '" & Val(TextBox1.Text) & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and id > 0    "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "anbar")

        If ds.Tables("anbar").Rows.Count > 0 Then
            shariyed = 2
        Else
            shariyed = 1
        End If
        ds = Nothing
    End Function


    ''' <summary>
    ''' Runs both numbering modes. Guard checks come first, then confirmation, backup, the batched
    ''' updates, an audit row in g_karbaran and a grid reload. Each check that fails shows a message
    ''' and leaves the data untouched.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim sh_br_jari As String
        Dim tb_karbar As New DataTable
        ' A FrmFlagShow row for FormMali with a different CodeKarbar and the same year and scope
        ' blocks renumbering. Each such user's NameKarbar is joined with " / " into the error
        ' message.
        tb_karbar = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and   CodeKarbar <>" & set_data.code & " and  salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "'  and  code_b='" & code_b & "'  and code_da='" & code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tb_karbar.Rows.Count > 0 Then
            Dim nname_karbar As String = ""
            For i As Integer = 0 To tb_karbar.Rows.Count - 1
                If i = 0 Then
                    nname_karbar = Trim(tb_karbar.Rows(i)("NameKarbar").ToString)
                Else
                    nname_karbar = nname_karbar + " / " + Trim(tb_karbar.Rows(i)("NameKarbar").ToString)
                End If
            Next i
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & nname_karbar & " باز شده است", "خطا", , MessageBoxIcon.Error)
            Exit Sub
        End If
        ' sh_br_jari is the highest current number. Although declared String, adding Val(...) to
        ' it on the next line makes Visual Basic convert it and add the two as numbers.
        sh_br_jari = Val(objDbfunctions.FunQry("select max(code_s) from SoratAglam1 where salmali=" & id_salmali.ToString & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int32).ToString)

        ' Keeps the shifted maximum within six digits. Example: maximum 999990 and offset 20 gives
        ' 1000010, so the run stops; an empty offset counts as 0.
        If sh_br_jari + Val(TextBox2.Text) > 999999 Then
            Pmsgbox.ShowMessage(1, "شماره برگه بزرگتر از 6 رقم می باشد", "خطا ", , MessageBoxIcon.Error)
            Exit Sub
        End If
        ' An offset with no from number is rejected. The two remaining cases are both boxes
        ' filled, which shifts, and an empty offset, which compacts.
        If Trim(TextBox1.Text) = "" And Trim(TextBox2.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره برگه را وارد نمایید", "خطا ", , MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Answering No skips everything below, including the backup and the audit row.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید شماره گذاری انجام شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Try
                Dim tb As New DataTable
                ' The first backup runs only when samat has PakupVaSanad = '1' for this scope.
                ' Failures are caught and ignored, so renumbering goes on without a backup.
                tb = objDbfunctions.FunQry(" select PakupVaSanad from samat where  PakupVaSanad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If tb.Rows.Count > 0 Then
                    Dim path_backup As String = ""


                    If name_shercat = "شهرداری lanronor" Then
                        ' The server name is the DataSource text before the backslash. If it
                        ' differs from this machine, the backup goes to a UNC share on that
                        ' server; otherwise it goes under buffer. With no backslash the whole
                        ' DataSource is the server's name.
                        If Not ClsFunction.ServerHost(con.DataSource) = My.Computer.Name Then
                            ' The .bak file name records the user's code, code_dy, the fiscal
                            ' year, both input values with quotes doubled, the database name, the
                            ' year, month and day cut from date_roze at positions 1, 6 and 9, and
                            ' the hour, minute and second joined by backticks.
                            path_backup = "Backup Database " + DatabaseName + " to Disk='\\" & ClsFunction.ServerHost(con.DataSource) & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        Else
                            path_backup = "Backup Database " + DatabaseName + " to Disk='" & buffer & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        End If
                    Else
                        If Not ClsFunction.ServerHost(con.DataSource) = My.Computer.Name Then
                            path_backup = "Backup Database " + DatabaseName + " to Disk='\\" & ClsFunction.ServerHost(con.DataSource) & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        Else
                            path_backup = "Backup Database " + DatabaseName + " to Disk='" & buffer & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        End If
                    End If
                    Dim cmd As New SqlCommand(path_backup, con)
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
            End Try
            ' This second backup is sent through FunQry whether or not the samat flag is set, and
            ' it uses the same file-name rules. Its errors are also ignored.
            Try
                If name_shercat = "شهرداری lanronor" Then
                    If Not ClsFunction.ServerHost(con.DataSource) = My.Computer.Name Then
                        objDbfunctions.FunQry("Backup Database " + DatabaseName + " to Disk='\\" & ClsFunction.ServerHost(con.DataSource) & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)
                    Else
                        objDbfunctions.FunQry("Backup Database " + DatabaseName + " to Disk='" & buffer & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)

                    End If
                Else
                    If Not ClsFunction.ServerHost(con.DataSource) = My.Computer.Name Then
                        objDbfunctions.FunQry("Backup Database " + DatabaseName + " to Disk='\\" & ClsFunction.ServerHost(con.DataSource) & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)
                    Else
                        objDbfunctions.FunQry("Backup Database " + DatabaseName + " to Disk='" & buffer & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)

                    End If
                End If
            Catch ex As Exception
            End Try

            ' Shift mode: every number at or above the from number gains the offset in all three
            ' tables. Example: from 5, offset 3 turns sheets 5, 6, 7 into 8, 9, 10, leaves 1 to 4
            ' alone and opens a gap at 5 to 7.
            If Not (Trim(TextBox1.Text) = "") And Not (Trim(TextBox2.Text) = "") Then
                Dim qury As String = ""
                qury = qury & " update SoratAglam1 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                qury = qury & " update SoratAglam2 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                ' sanad2 rows are limited to the noe_atf value shown and are matched through
                ' sh_atf, so the references follow the sheets they point to.
                qury = qury & " update sanad2 set sh_atf=sh_atf+" & Val(TextBox2.Text) & " where  noe_atf=N'صورت اقلام' and  sh_atf  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                ' One transaction: a failing statement leaves no table renumbered.
                If Not objDbfunctions.funNonQry(qury) Then
                    Pmsgbox.ShowMessage(1, "شماره گذاری برگه انجام نشد", "خطا ", , MessageBoxIcon.Error)
                End If
            Else
                ' Compact mode. It is reached with a from number and no offset, or with both boxes
                ' empty, in which case Val gives 0 and every sheet in scope is renumbered.
                Dim qury As String = ""
                ' Each number at or above the from number becomes 1 plus the count of smaller
                ' SoratAglam1 numbers. SoratAglam1 is updated last because the other two tables
                ' count against its old numbers. Example: 1, 2, 5, 9 with from 3 gives 5→3 and
                ' 9→4. If SoratAglam1 changed first, 9 would count 1, 2, 3, 4 and become 5.
                qury = qury & " update sanad2 set sh_atf=(select count(code_s)+1 from SoratAglam1  where  code_s  <sanad2.sh_atf and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where noe_atf=N'صورت اقلام' and  sh_atf  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                qury = qury & " update SoratAglam2 set code_s=(select count(code_s)+1 from SoratAglam1  where code_s  <SoratAglam2.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' Within this single UPDATE, the aliased subquery counts the numbers as they stood
                ' before the statement. Rows that share a code_s get the same new number.
                qury = qury & " update SoratAglam1 set code_s=(select count(code_s)+1 from SoratAglam1 as a  where code_s  <SoratAglam1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' One transaction: a failing statement leaves no table renumbered.
                If Not objDbfunctions.funNonQry(qury) Then
                    Pmsgbox.ShowMessage(1, "شماره گذاری برگه انجام نشد", "خطا ", , MessageBoxIcon.Error)
                End If
            End If
            ' Logged after either mode, even when the update failed, since a failure above only
            ' shows a message. The from number goes into sh_m_as and the offset text into date_m_as.
            objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali)values( " & Val(set_data.code) & " , '" & Trim(set_data.name_karbar).Replace("'", "''") & "' , 'برگه' , " & Val(TextBox1.Text) & " , '" & Trim(TextBox2.Text).Replace("'", "''") & "' , 'شماره گذاری مجدد' , '" & date_roze & "' , '" & Trim(Form_Main_mali_a1.ToolStripTextBox2.Text).Replace("'", "''") & "','',"  & id_salmali & " ) ")

            ' Reloads the grid and clears both boxes, so the next run starts from empty inputs.
            bar()

        End If

    End Sub

    ''' <summary>
    ''' Entering any cell highlights its whole row. The Try covers the case where there is no
    ''' current row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Me.DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' A lone "0" is wiped, because a from number or offset of zero has no meaning here.
        ' TextBox2_TextChanged does the same for the offset.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "0" Then
            TextBox2.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the sequence so that numbers follow date_s order. Phase one moves every sheet to a
    ''' temporary number above the current maximum; phase two compacts from the value in TextBox1,
    ''' which covers every sheet when that box is empty.
    ''' </summary>
    Sub ShomreDate()

        '-----------------------------------
        Dim nname_karbar_ As String = ""
        Dim tb_karbar_ As New DataTable
        ' Same other-user check as in ButtonX1_Click. It runs before anything is read or
        ' confirmed.
        tb_karbar_ = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and   CodeKarbar <>" & set_data.code & " and  salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "'  and  code_b='" & code_b & "'  and code_da='" & code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tb_karbar_.Rows.Count > 0 Then
            For i As Integer = 0 To tb_karbar_.Rows.Count - 1
                If i = 0 Then
                    nname_karbar_ = Trim(tb_karbar_.Rows(i)("NameKarbar").ToString)
                Else
                    nname_karbar_ = nname_karbar_ + " / " + Trim(tb_karbar_.Rows(i)("NameKarbar").ToString)
                End If
            Next i
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & nname_karbar_ & " باز شده است", "خطا", , MessageBoxIcon.Error)
            Exit Sub
        End If

        '-----------------------
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        ' Ordering by date_s fixes the order in which new numbers are handed out: the earliest
        ' sheet gets the lowest one.
        da.SelectCommand.CommandText = "SELECT code_s  FROM SoratAglam1 where salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by date_s   "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "anbar")
        If Pmsgbox.ShowMessage(1, "آیا می خواهید شماره گذاری انجام شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim qury As String = ""
        ' With no sheets in scope, nothing after the confirmation runs: no backup and no grid
        ' reload.
        If ds.Tables("anbar").Rows.Count > 0 Then
            Try
                Dim tb As New DataTable
                ' Unlike ButtonX1_Click, this path backs up only when the samat flag is set, and
                ' it ignores any failure.
                tb = objDbfunctions.FunQry(" select PakupVaSanad from samat where  PakupVaSanad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If tb.Rows.Count > 0 Then
                    Dim path_backup As String = ""


                    If name_shercat = "شهرداری lanronor" Then
                        If Not ClsFunction.ServerHost(con.DataSource) = My.Computer.Name Then
                            path_backup = "Backup Database " + DatabaseName + " to Disk='\\" & ClsFunction.ServerHost(con.DataSource) & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        Else
                            path_backup = "Backup Database " + DatabaseName + " to Disk='" & buffer & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        End If
                    Else
                        If Not ClsFunction.ServerHost(con.DataSource) = My.Computer.Name Then
                            path_backup = "Backup Database " + DatabaseName + " to Disk='\\" & ClsFunction.ServerHost(con.DataSource) & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        Else
                            path_backup = "Backup Database " + DatabaseName + " to Disk='" & buffer & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" + DatabaseName + "_" + Mid(date_roze, 1, 4) + "_" + Mid(date_roze, 6, 2) + "_" + Mid(date_roze, 9, 2) + "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                        End If
                    End If
                    Dim cmd As New SqlCommand(path_backup, con)

                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
            End Try


            ' mysh is the current maximum plus one. If the result cannot be read, it stays at 1.
            Dim mysh As Double = 1
            Dim tb_shomarezar As New DataTable

            tb_shomarezar = objDbfunctions.FunQry("select max(code_s) from SoratAglam1 where  salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Try
                mysh = Val(tb_shomarezar.Rows(0).Item(0).ToString) + 1
            Catch ex As Exception
            End Try

            qury = ""

            ' Each sheet, in date order, gets i + 1 + mysh. Because & binds more loosely than +,
            ' the sum is computed before it is put into the text. Example: maximum 9 and old
            ' numbers 5, 2, 9 in date order give 11, 12, 13.
            For i As Integer = 0 To ds.Tables("anbar").Rows.Count - 1

                Try
                    ' Temporary numbers are all above the old maximum, so later statements in the
                    ' batch, which match old numbers, never catch a sheet that was already moved.
                    qury = qury & " update SoratAglam1 set code_s='" & i + 1 + mysh & "' where code_s='" & Trim(ds.Tables("anbar").Rows(i).Item(0).ToString) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                    qury = qury & " update SoratAglam2 set code_s='" & i + 1 + mysh & "' where code_s='" & Trim(ds.Tables("anbar").Rows(i).Item(0).ToString) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    qury = qury & " update sanad2 set sh_atf='" & i + 1 + mysh & "' where noe_atf=N'صورت اقلام' and  sh_atf='" & Trim(ds.Tables("anbar").Rows(i).Item(0).ToString) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                Catch ex As Exception
                End Try
            Next
            Dim comand As New SqlCommand
            comand.Connection = ClsFunction.setcon()
            ' CommandTimeout is in seconds. The large value lets a long batch built for many
            ' sheets finish.
            comand.CommandTimeout = 100000
            comand.CommandType = CommandType.Text
            comand.CommandText = qury
            ' Both phases run in one transaction, so a failure in either leaves every number as
            ' it was.
            Dim tr As SqlTransaction = Nothing
            Try
                tr = comand.Connection.BeginTransaction()
                comand.Transaction = tr
                comand.ExecuteNonQuery()
            Catch ex As Exception
                If tr IsNot Nothing Then
                    Try
                        tr.Rollback()
                    Catch
                    End Try
                End If
                Pmsgbox.ShowMessage(1, "شماره گذاری برگه انجام نشد", "خطا ", , MessageBoxIcon.Error)
                ' If phase one fails, phase two is skipped and phase one is rolled back.
                Exit Sub
            End Try


            qury = ""

            ' Phase two compacts the temporary numbers with the same count-smaller rule as
            ' ButtonX1's compact mode, and in the same table order. Example: 11, 12, 13 become 1,
            ' 2, 3, which keeps the date order from phase one.
            qury = qury & " update sanad2 set sh_atf=(select count(code_s)+1 from SoratAglam1  where   code_s  <sanad2.sh_atf and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where noe_atf=N'صورت اقلام' and  sh_atf  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            qury = qury & " update SoratAglam2 set code_s=(select count(code_s)+1 from SoratAglam1  where code_s  <SoratAglam2.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            qury = qury & " update SoratAglam1 set code_s=(select count(code_s)+1 from SoratAglam1 as a  where code_s  <SoratAglam1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            ' Phase two sends its batch through a new command that is enlisted in the transaction
            ' started in phase one, and Commit is called only after it succeeds.
            Dim comand2 As New SqlCommand
            comand2.Connection = ClsFunction.setcon()
            comand2.CommandText = qury
            comand2.CommandTimeout = 100000
            comand2.CommandType = CommandType.Text
            Try
                comand2.Transaction = tr
                comand2.ExecuteNonQuery()
                tr.Commit()
            Catch ex As Exception
                If tr IsNot Nothing Then
                    Try
                        tr.Rollback()
                    Catch
                    End Try
                End If
                Pmsgbox.ShowMessage(1, "شماره گذاری برگه انجام نشد", "خطا ", , MessageBoxIcon.Error)
            End Try


            ' The grid is refreshed only when sheets existed and both phases got this far without
            ' the early exit.
            bar()
        End If
        ds = Nothing


    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Sets noe on the shared SplashScreen1 instance before showing it modally. This form waits
        ' until that dialog closes.
        SplashScreen1.noe = 17
        SplashScreen1.ShowDialog()
    End Sub


End Class
