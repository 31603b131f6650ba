' Keeps numbered header rows in daryaft1kh (Noe 1, code_dy '1'), filtered by salmali and the
' code_a, code_sh, code_b and code_da values, and links rows of daryaft2 to them through IdDa.
' When the form is shown, zero Id columns in daryaft2 are carried forward from the previous
' salmali, and then Reset runs. Typing a number in TextBoxX1 loads that header through DgShowKoli.
' Ticking the check column in the grid runs Entekhab, which creates the header on first use,
' writes IdDa and refreshes the count and sum boxes t2 and t1. The toolbar buttons step between
' header numbers. While TextBoxX1 is disabled, starting a new entry and closing the form are both
' refused.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Kh_AsnadDarjaryanVosol1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Five-level account code of the receiver; DgShowKoli loads it from a header, and Entekhab
    ''' writes it into any header it inserts.
    ''' </summary>
    Public code_gb, code_kb, code_mb, code_tb, code_t2b As Integer

    Protected Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        ' A disabled TextBoxX1 marks an entry that is not yet saved, so the user gets a message
        ' and Reset is skipped.
        If TextBoxX1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Reset()
        End If

    End Sub

    Private Sub Form_Kh_AsnadSarrsidShodeh_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The same not-saved rule applies here: setting e.Cancel keeps the form open and shows the
        ' message.
        If TextBoxX1.Enabled = False Then
            e.Cancel = True
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
        End If
    End Sub

    Private Sub Form_Kh_AsnadSarrsidShodeh_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' F2, F5, F8 and F4 call the toolbar handlers directly, passing Nothing for both sender
        ' and e.
        Select Case e.KeyCode
            Case Keys.F2
                NewToolStripButton_Click(Nothing, Nothing)
            Case Keys.F5
                ToolStripButton1_Click(Nothing, Nothing)
            Case Keys.F8
                ToolStripButton3_Click(Nothing, Nothing)
            Case Keys.F4
                SaveToolStripButton_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub Form_Kh_AsnadDarjaryanVosol1_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Form_Kh_AsnadSarrsidShodeh_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Each of the four updates fills a zero IdKh, IdDa, IdVo or IdNe in the current salmali
        ' with the value from the row one salmali earlier that has the same sh_chek and sh_jari.
        ' If no such row exists, isnull keeps the current 0. For example, a year-3 row with IdDa 0
        ' whose matching year-2 row has IdDa 5 becomes 5.
        objDbfunctions.FunQry("update daryaft2 set  IdKh =isnull((select IdKh from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdKh) where  (salmali = '" & id_salmali & "') AND IdKh=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdDa =isnull((select IdDa from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdDa) where  (salmali = '" & id_salmali & "') AND IdDa=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdVo =isnull((select IdVo from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdVo) where  (salmali = '" & id_salmali & "') AND IdVo=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdNe =isnull((select IdNe from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdNe) where  (salmali = '" & id_salmali & "') AND IdNe=0", ClsFunction.DataType.DataTable)
        ' Reset runs only after the carry-forward, so whatever it loads already sees the updated
        ' Id columns.
        Reset()
    End Sub

    ''' <summary>
    ''' Returns the next header number: MAX(code_d) + 1 under the same filters used elsewhere. For
    ''' example, a maximum of 7 gives 8. With no matching rows, MAX yields DBNull, which turns into
    ''' "" and Val gives 0, so the result is 1.
    ''' </summary>
    Protected Overridable Function max_code() As Integer
        Dim tbl As New DataTable
        tbl = objDbfunctions.FunQry("SELECT max(code_d) as [max] FROM  daryaft1kh  where  Noe=1 and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'   ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            Return Val(tbl.Rows(0).Item(0).ToString) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Handles a click or Space on the grid. Unchecking a row clears its IdDa. Checking a row makes
    ''' sure the header for TextBoxX1 exists, inserting it if needed, and then sets IdDa to that
    ''' number. Both paths recount the ticked rows. Any exception inside is swallowed without a
    ''' message.
    ''' </summary>
    Protected Overridable Sub Entekhab()
        Try
            Try
                ' Moving the current row away and back, then to column 0, sits in its own Try, so
                ' a failure here is ignored and the checks below still run.
                Dim satr As Integer = DataGridView1.Row
                DataGridView1.Row = -3
                DataGridView1.Row = satr

                DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(0)

            Catch ex As Exception

            End Try
            ' Only the check column (index 0) triggers any work.
            If DataGridView1.CurrentColumn.Index <> 0 Then Exit Sub
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = False Then
                ' Cell 34 holds the daryaft2 Id of the row; setting IdDa to 0 detaches that row
                ' from every header.
                objDbfunctions.FunQry("update  daryaft2 set  IdDa='0'  where Id='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
                Dim jam_mablagh As Double = 0
                Dim jam_chek As Double = 0
                If DataGridView1.RowCount > 0 Then
                    ' Every ticked row counts once, and its column 3 value is added to the sum.
                    ' For example, ticked rows of 1500000 and 250000 give t2 "2" and t1
                    ' "1,750,000" (the N0 format groups digits with no decimals).
                    For j As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(j).Cells(0).Value = True Then
                            jam_mablagh += Val(DataGridView1.GetRow(j).Cells(3).Value.ToString)
                            jam_chek += 1
                        End If
                    Next
                End If
                t2.Text = jam_chek
                t1.Text = jam_mablagh.ToString("N0")
            End If
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = True Then
                Dim tbl_2 As New DataTable
                tbl_2 = objDbfunctions.FunQry("select code_d from daryaft1kh where   Noe=1 and  code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "'  and code_dy='1'  ", ClsFunction.DataType.DataTable)
                ' A header is inserted only when none exists for the current number. An empty
                ' TextBoxX1 is searched as code_d 0.
                If tbl_2.Rows.Count < 1 Then
                    Dim sel_cmd As New SqlCommand
                    With sel_cmd
                        .Connection = ClsFunction.setcon()
                        .CommandText = "insert into daryaft1kh(Noe,salmali,code_d,date,sharh,sanad,falag,nagde,code_g_daryaftkonande,code_k_daryaftkonande,code_m_daryaftkonande,code_t_daryaftkonande,code_t2_daryaftkonande,code_gv_daryaftkonande,code_zv_daryaftkonande,code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,code_gv_daramad,code_zv_daramad,mablag_nagd,sh_phish,shomare_parvand1, shomarePlak, date_fish, kolbadahi, tasgit ,  code_a, code_sh, code_b, code_da, code_dy)values(@Noe,@salmali,@code_d,@date,@sharh,@sanad,@falag,@nagde,@code_g_daryaftkonande,@code_k_daryaftkonande,@code_m_daryaftkonande,@code_t_daryaftkonande,@code_t2_daryaftkonande,@code_gv_daryaftkonande,@code_zv_daryaftkonande,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@code_gv_daramad,@code_zv_daramad,@mablag_nagd,@sh_phish,@shomare_parvand1, @shomarePlak, @date_fish, @kolbadahi, @tasgit ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        .Parameters.AddWithValue("@Noe", "1")
                        .Parameters.AddWithValue("@salmali", id_salmali)
                        ' An empty TextBoxX1 takes the next free number from max_code; otherwise
                        ' the typed number is used.
                        If Trim(TextBoxX1.Text) = "" Then
                            .Parameters.AddWithValue("@code_d", max_code)
                        Else
                            .Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
                        End If
                        .Parameters.AddWithValue("@date", TextBoxX2.Text)
                        .Parameters.AddWithValue("@sharh", t3.Text)
                        ' The new header starts with sanad 0 and cash turned off. The income
                        ' account, the gv/zv codes, the amounts and the text fields are zero or
                        ' empty; only the receiver code and the organization codes carry real
                        ' values.
                        .Parameters.AddWithValue("@sanad", "0")
                        .Parameters.AddWithValue("@falag", "0")
                        .Parameters.AddWithValue("@nagde", False)
                        .Parameters.AddWithValue("@code_g_daryaftkonande", code_gb)
                        .Parameters.AddWithValue("@code_k_daryaftkonande", code_kb)
                        .Parameters.AddWithValue("@code_m_daryaftkonande", code_mb)
                        .Parameters.AddWithValue("@code_t_daryaftkonande", code_tb)
                        .Parameters.AddWithValue("@code_t2_daryaftkonande", code_t2b)
                        .Parameters.AddWithValue("@code_gv_daryaftkonande", 0)
                        .Parameters.AddWithValue("@code_zv_daryaftkonande", 0)

                        .Parameters.AddWithValue("@code_g_daramad", 0)
                        .Parameters.AddWithValue("@code_k_daramad", 0)
                        .Parameters.AddWithValue("@code_m_daramad", 0)
                        .Parameters.AddWithValue("@code_t_daramad", 0)
                        .Parameters.AddWithValue("@code_t2_daramad", 0)
                        .Parameters.AddWithValue("@code_gv_daramad", 0)
                        .Parameters.AddWithValue("@code_zv_daramad", 0)
                        .Parameters.AddWithValue("@mablag_nagd", 0)

                        .Parameters.AddWithValue("@sh_phish", "")
                        .Parameters.AddWithValue("@shomarePlak", "")
                        .Parameters.AddWithValue("@date_fish", "")
                        .Parameters.AddWithValue("@kolbadahi", 0)
                        .Parameters.AddWithValue("@tasgit", "")
                        .Parameters.AddWithValue("@shomare_parvand1", "")
                        .Parameters.AddWithValue("@code_a", code_a)
                        .Parameters.AddWithValue("@code_sh", code_sh)
                        .Parameters.AddWithValue("@code_b", code_b)
                        .Parameters.AddWithValue("@code_da", code_da)
                        .Parameters.AddWithValue("@code_dy", "1")
                        Try
                            .ExecuteNonQuery()
                            ' After the insert, max_code has moved one past the new row, so
                            ' subtracting 1 gives the number just used. For example, the old
                            ' maximum 7 became 8, max_code now returns 9, and TextBoxX1 shows 8.
                            If Trim(TextBoxX1.Text) = "" Then
                                TextBoxX1.Text = max_code() - 1
                            End If
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            ' If the insert fails, the method leaves before IdDa is written, so
                            ' the ticked row stays unlinked.
                            Exit Sub
                        End Try
                    End With
                End If

                ' Links the ticked daryaft2 row to the current header number.
                objDbfunctions.FunQry("update  daryaft2 set  IdDa='" & Val(TextBoxX1.Text) & "'  where Id='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)

                Dim jam_mablagh As Double = 0
                Dim jam_chek As Double = 0
                If DataGridView1.RowCount > 0 Then
                    For j As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(j).Cells(0).Value = True Then
                            jam_mablagh += Val(DataGridView1.GetRow(j).Cells(3).Value.ToString)
                            jam_chek += 1

                        End If
                    Next
                End If
                t2.Text = jam_chek
                t1.Text = jam_mablagh.ToString("N0")

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Entekhab()

    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyUp

        If e.KeyCode = Keys.Space Then
            Entekhab()
        End If
    End Sub

    ''' <summary>
    ''' Loads the header whose number is in TextBoxX1 into the form. When no header matches, it
    ''' resets the fields to defaults instead.
    ''' </summary>
    Protected Overridable Sub DgShowKoli()
        Dim tbl_d As New DataTable
        tbl_d = objDbfunctions.FunQry("select * from daryaft1kh where    Noe=1 and   code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1' ", ClsFunction.DataType.DataTable)
        If tbl_d.Rows.Count > 0 Then
            TextBoxX2.Text = tbl_d.Rows(0)("date").ToString.Trim
            t3.Text = tbl_d.Rows(0)("sharh").ToString.Trim
            t4.Text = tbl_d.Rows(0)("sanad").ToString.Trim
            ' These values feed the account lookup below and any later insert in Entekhab.
            code_gb = Val(tbl_d.Rows(0)("code_g_daryaftkonande").ToString.Trim)
            code_kb = Val(tbl_d.Rows(0)("code_k_daryaftkonande").ToString.Trim)
            code_mb = Val(tbl_d.Rows(0)("code_m_daryaftkonande").ToString.Trim)
            code_tb = Val(tbl_d.Rows(0)("code_t_daryaftkonande").ToString.Trim)
            code_t2b = Val(tbl_d.Rows(0)("code_t2_daryaftkonande").ToString.Trim)
            Dim tbl_b As New DataTable
            ' Finds the account code and name for the five-level receiver code within the same
            ' salmali and organization codes. With no match, both boxes are cleared.
            tbl_b = objDbfunctions.FunQry("select code_h,name_m from code_hasab where   code_g='" & code_gb & "' and  code_k='" & code_kb & "' and  code_m='" & code_mb & "' and  code_t='" & code_tb & "' and  code_t2='" & code_t2b & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1' ", ClsFunction.DataType.DataTable)
            If tbl_b.Rows.Count > 0 Then
                TextBoxX3.Text = tbl_b.Rows(0)("code_h").ToString.Trim
                t5.Text = tbl_b.Rows(0)("name_m").ToString.Trim
            Else
                TextBoxX3.Text = ""
                t5.Text = ""
            End If
            ' Once the header fields are filled, ButtonX1's handler is run.
            ButtonX1_Click(Nothing, Nothing)
        Else
            ' With no header, the date defaults to date_roze and the grid and totals are emptied.
            ' code_gb through code_t2b keep their earlier values, so an insert made next reuses
            ' them.
            TextBoxX2.Text = date_roze
            t3.Text = ""
            t4.Text = ""
            TextBoxX3.Text = ""
            t5.Text = ""
            DataGridView1.DataSource = Nothing
            t1.Clear()
            t2.Clear()

        End If
    End Sub

    Private Sub TextBoxX1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxX1.KeyPress
        ' When the whole text is selected, a typed digit first clears the box so the digit
        ' replaces the number.
        If Trim(TextBoxX1.SelectedText) = Trim(TextBoxX1.Text) And IsNumeric(e.KeyChar) Then
            TextBoxX1.Clear()
        End If
        ' Only digits and backspace get through; setting KeyChar to ChrW(0) drops any other key.
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub TextBoxX1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX1.KeyUp
        ' The header is reloaded on every key release, so each digit typed shows the matching
        ' header at once.
        DgShowKoli()
    End Sub

    Protected Overridable Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        Try

        Catch ex As Exception
        End Try
        ' Leaving is blocked while rows are ticked (t2 not 0) and sanad in t4 is 0. For example,
        ' t2 "3" with t4 "0" shows the message and stays put, while t4 "12" lets the move go
        ' ahead.
        If Not Val(t2.Text) = 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Jumps to the highest header number. If the query or the load fails, TextBoxX1 is
            ' cleared.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where    Noe=1 and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
            Exit Sub
        End Try
    End Sub

    Protected Overridable Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        Try

        Catch ex As Exception
        End Try
        ' Uses the same ticked-but-sanad-0 guard as the other navigation buttons.
        If Not Val(t2.Text) = 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Moves to the smallest header number above the current one.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daryaft1kh  where   Noe=1 and  code_d>'" & Val(TextBoxX1.Text) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
            Exit Sub
        End Try
    End Sub

    Protected Overridable Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click
        Try

        Catch ex As Exception
        End Try
        ' Uses the same ticked-but-sanad-0 guard as the other navigation buttons.
        If Not Val(t2.Text) = 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Moves to the largest header number below the current one. A failure clears
            ' TextBoxX1.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where   Noe=1 and  code_d<'" & Val(TextBoxX1.Text) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
            Exit Sub
        End Try
    End Sub

End Class
