' Links grid rows to a receipt header in daryaft1kh (Noe=3, code_dy='1') whose number is typed in
' or generated into TextBoxX1. The link is stored in daryaft2.IdNe, matched by the Id held in grid
' cell 35. On load, four Id columns of current-year daryaft2 rows are copied from matching
' prior-year rows, and once shown the form is cleared by Reset. Entering a grid cell fills the
' name boxes from account and group lookups. Ticking or unticking column 0 writes IdNe and
' recomputes the ticked count and total. Text comparisons in this file, such as the <> "" checks,
' are case-insensitive under Option Compare Text.
Option Compare Text

Imports System.Data.SqlClient

Imports System.Windows.Forms
Imports Janus.Windows.GridEX

Partial Public Class Form_Kh_AsnadNekol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite their names these are TextBoxX controls; enter_moshkhat and Reset set their Text
    ''' directly.
    ''' </summary>
    Friend WithEvents ListBox5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' t3 supplies the sharh column of a newly inserted daryaft1kh header; Reset clears it.
    ''' </summary>
    Friend WithEvents t3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CheckBox2 As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' Hold the result of the most recent lookup in enter_moshkhat; each grid cell entry overwrites
    ''' them.
    ''' </summary>
    Public dtab1, dtab2, dtab3, dtab4, dtab5 As DataTable
    ''' <summary>
    ''' These account codes are written into the code_*_daryaftkonande columns of an inserted
    ''' header; until assigned they are 0.
    ''' </summary>
    Public code_gb, code_kb, code_mb, code_tb, code_t2b As Integer

    Private Function QueryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        For i As Integer = 0 To values.Length - 1
            ' Every value is sent as VarChar text, so numeric codes arrive as strings and SQL
            ' Server converts them when comparing.
            cmd.Parameters.Add("@p" & i.ToString, System.Data.SqlDbType.VarChar).Value = Convert.ToString(values(i))
        Next
        Dim dt As New DataTable
        ' Fill opens the connection from setcon when it is closed and returns it to that state, so
        ' callers need not open it.
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function


    ''' <summary>
    ''' Runs on every cell entry, so moving along one row repeats all five queries; any exception,
    ''' such as a null cell, is swallowed and leaves the boxes as they were.
    ''' </summary>
    Sub enter_moshkhat()
        Try

            ' ShartCodeHesab is placed directly before "salmali", so it must be empty or end with
            ' a connector such as "and " for the WHERE clause to parse.
            dtab2 = QueryTable(" select name_h from  hasab_kol where " + ShartCodeHesab + " salmali  =" + Val(set_data.id_salmali).ToString + " and code_g=@p0 and code_k=@p1 and code_m=@p2 and code_t=@p3 and code_t2=@p4 and code_a=@p5  and code_sh=@p6 and code_b=@p7 and code_da=@p8 and code_dy=@p9", Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            ' ListBox5 shows grid cell 38 as stored rather than a looked-up name; clearing first
            ' and then assigning gives the same final text as assigning alone.
            If Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString) <> "" Then
                ListBox5.Text = ""
                ListBox5.Text = Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString)
            Else
                ListBox5.Text = ""
            End If


            ' Account tuple from cells 20–24 plus the session's code_a…code_dy scope; only the
            ' first matching name is shown.
            dtab1 = QueryTable(" select name_h from  hasab_kol where " + ShartCodeHesab + " salmali  =" + Val(set_data.id_salmali).ToString + " and code_g=@p0 and code_k=@p1 and code_m=@p2 and code_t=@p3 and code_t2=@p4 and code_a=@p5  and code_sh=@p6 and code_b=@p7 and code_da=@p8 and code_dy=@p9", Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(23).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(24).Value.ToString), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            If dtab1.Rows.Count > 0 Then
                ListBox1.Text = ""
                ListBox1.Text = Trim(dtab1.Rows(0).Item(0).ToString)

            Else
                ListBox1.Text = ""
            End If


            ' Cells 25 and 26 go through Val before being quoted, so "12abc" becomes '12' and
            ' empty or non-numeric text becomes '0'.
            dtab3 = QueryTable("" + " select name_m from ertabat_zirgroh_vabaste_show where salmali=" + Val(set_data.id_salmali).ToString + " and code_g=@p0 and code_k=@p1 and code_m=@p2 and code_t=@p3 and code_t2=@p4 and code_groh='" + Val(DataGridView1.CurrentRow.Cells(25).Value.ToString).ToString + "'" & " and code_zirgroh='" & Val(DataGridView1.CurrentRow.Cells(26).Value.ToString).ToString & "'   and code_a=@p5  and code_sh=@p6 and code_b=@p7 and code_da=@p8 and code_dy=@p9", Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(23).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(24).Value.ToString), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            If dtab3.Rows.Count > 0 Then
                ListBox2.Text = ""
                ListBox2.Text = Trim(dtab3.Rows(0).Item(0).ToString)

            Else
                ListBox2.Text = ""
            End If


            ' Same account lookup as for ListBox1, but on the second tuple in cells 27–31.
            dtab4 = QueryTable(" select name_h from  hasab_kol where " + ShartCodeHesab + " salmali  =" + Val(set_data.id_salmali).ToString + " and code_g=@p0 and code_k=@p1 and code_m=@p2 and code_t=@p3 and code_t2=@p4 and code_a=@p5  and code_sh=@p6 and code_b=@p7 and code_da=@p8 and code_dy=@p9", Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(31).Value.ToString), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            If dtab4.Rows.Count > 0 Then
                ListBox3.Text = ""
                ListBox3.Text = Trim(dtab4.Rows(0).Item(0).ToString)

            Else
                ListBox3.Text = ""
            End If


            ' Group and subgroup for the second tuple come from cells 32 and 33 and are
            ' Val-normalised the same way.
            dtab5 = QueryTable("" + " select name_m from ertabat_zirgroh_vabaste_show where salmali=" + Val(set_data.id_salmali).ToString + " and code_g=@p0 and code_k=@p1 and code_m=@p2 and code_t=@p3 and code_t2=@p4 and code_groh='" + Val(DataGridView1.CurrentRow.Cells(32).Value.ToString).ToString + "'" & " and code_zirgroh='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString).ToString & "'   and code_a=@p5  and code_sh=@p6 and code_b=@p7 and code_da=@p8 and code_dy=@p9", Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString), Trim(DataGridView1.CurrentRow.Cells(31).Value.ToString), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            If dtab5.Rows.Count > 0 Then

                ListBox4.Text = ""
                ListBox4.Text = Trim(dtab5.Rows(0).Item(0).ToString)

            Else
                ListBox4.Text = ""

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Keeps the name boxes in step with the current row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        enter_moshkhat()
    End Sub
    ''' <summary>
    ''' Returns the form to an empty entry state and re-enables TextBoxX1, which the close and New
    ''' guards depend on.
    ''' </summary>
    Private Sub Reset()
        DataGridView1.DataSource = Nothing
        t1.Clear()
        t2.Clear()
        TextBoxX1.Clear()
        TextBoxX2.Text = set_data.date_roze
        TextBoxX1.Enabled = True
        TextBoxX2.Enabled = True
        t4.Clear()
        t3.Clear()
        ListBox5.Text = ""
        ListBox1.Text = ""
        ListBox2.Text = ""
        ListBox3.Text = ""
        ListBox4.Text = ""

        TextBoxX2.Focus()
        ' The date range spans the whole financial year, e.g. salmali 1402 gives 1402/01/01.
        tt1.Text = set_data.salmali & "/01/01"
        ' The last day of month 12 comes from the Persian calendar, so it is 30 in a leap year and
        ' 29 otherwise; a non-numeric salmali gives year 0, which is out of range and throws.
        tt2.Text = set_data.salmali & "/12/" & New System.Globalization.PersianCalendar().GetDaysInMonth(CInt(Val(set_data.salmali)), 12).ToString
        CheckBox2.Enabled = True
        CheckBox2.Checked = False
    End Sub
    ''' <summary>
    ''' Refuses to clear the form while TextBoxX1 is disabled and shows the form number instead.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If TextBoxX1.Enabled = False Then

            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBoxX1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)

        Else
            Reset()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same disabled-TextBoxX1 test as the New button; setting e.Cancel keeps the form
    ''' open.
    ''' </summary>
    Private Sub Form_Kh_AsnadSarrsidShodeh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If TextBoxX1.Enabled = False Then
            e.Cancel = True
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBoxX1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Shortcut keys call the toolbar handlers with Nothing for sender and args, so those handlers
    ''' must not rely on either.
    ''' </summary>
    Private Sub Form_Kh_AsnadSarrsidShodeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F2 Then NewToolStripButton_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F5 Then ToolStripButton1_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F8 Then ToolStripButton3_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F4 Then SaveToolStripButton_Click(Nothing, Nothing)


    End Sub
    ''' <summary>
    ''' Runs before Shown, so the carried-over Ids are in the database before anything is displayed.
    ''' </summary>
    Private Sub Form_Kh_AsnadNekol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For each current-year row with IdKh=0, the inner unqualified sh_chek and sh_jari bind to
        ' alias a, matching the prior year's row. isnull keeps 0 when no such row exists, and more
        ' than one match makes the subquery fail. The next three statements repeat this for IdDa,
        ' IdVo and IdNe.
        objDbfunctions.FunQry("update daryaft2 set  IdKh =isnull((select IdKh from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdKh) where  (salmali = '" & Val(set_data.id_salmali).ToString & "') AND IdKh=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdDa =isnull((select IdDa from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdDa) where  (salmali = '" & Val(set_data.id_salmali).ToString & "') AND IdDa=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdVo =isnull((select IdVo from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdVo) where  (salmali = '" & Val(set_data.id_salmali).ToString & "') AND IdVo=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdNe =isnull((select IdNe from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdNe) where  (salmali = '" & Val(set_data.id_salmali).ToString & "') AND IdNe=0", ClsFunction.DataType.DataTable)

    End Sub
    ''' <summary>
    ''' Resetting here rather than in Load lets TextBoxX2.Focus take effect on a visible form.
    ''' </summary>
    Private Sub Form_Kh_AsnadSarrsidShodeh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Reset()

    End Sub
    ''' <summary>
    ''' Next free header number within the current year, company scope and Noe=3.
    ''' </summary>
    Private Function max_code() As Integer
        Dim dtab As New DataTable
        ' An aggregate with no GROUP BY always returns one row, so with no headers MAX is NULL,
        ' Val("") is 0 and the result is 1.
        dtab = QueryTable("SELECT max(code_d) as [max] FROM  daryaft1kh  where  Noe=3 and  salmali=@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy='1'   ", set_data.id_salmali, set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da)
        If dtab.Rows.Count > 0 Then
            ' E.g. a highest existing code_d of 41 returns 42; Val returns Double, which is
            ' narrowed to Integer.
            Return Val(dtab.Rows(0).Item(0).ToString) + 1
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Triggered by mouse-up or Space on the grid, so every path ends by recomputing the t1/t2
    ''' totals from all ticked rows.
    ''' </summary>
    Private Sub Entekhab()
        Try

            ' Moving the row away and back, then forcing column 0, is guarded separately so a
            ' failure here does not skip the tick handling below.
            Try
                Dim cr As Integer = DataGridView1.Row
                DataGridView1.Row = -3
                DataGridView1.Row = cr
                DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(0)
            Catch ex As Exception

            End Try

            ' Only clicks that leave column 0 current are treated as ticks or unticks.
            If DataGridView1.CurrentColumn.Index <> 0 Then
                Exit Sub
            End If
            ' An unticked row detaches its daryaft2 record by setting IdNe to 0.
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = False Then 'بررسی میشود که آیا ستون اصلا اشاره شده انتخاب شده است یا خیر
                Dim i As Integer



                ' Cell 35 is Val-normalised before being quoted, so an empty cell targets Id '0'.
                objDbfunctions.FunQry("update  daryaft2 set  IdNe='0'  where Id='" + Val(DataGridView1.CurrentRow.Cells(35).Value.ToString).ToString + "'  ", ClsFunction.DataType.DataTable)
                Dim sum As Double = 0
                Dim tedad_tik As Double = 0
                ' E.g. ticked rows with 1500000 and 250000 in cell 4 give t2 = 2 and t1 =
                ' "1,750,000", with separators taken from the current culture.
                If DataGridView1.RowCount > 0 Then
                    For i = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(i).Cells(0).Value = True Then
                            sum = sum + Val(DataGridView1.GetRow(i).Cells(4).Value.ToString)
                            tedad_tik = tedad_tik + 1
                        End If
                    Next
                End If
                t2.Text = tedad_tik
                t1.Text = sum.ToString("N0")
            End If

            ' A ticked row makes sure the header numbered in TextBoxX1 exists, then attaches the
            ' row to it.
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = True Then 'بررسی میشود که آیا ستون اصلا اشاره شده انتخاب شده است یا خیر

                Dim dtab As New DataTable

                ' With TextBoxX1 empty, Val gives 0, so this looks for header 0, and the insert
                ' below then takes max_code as the number.
                dtab = QueryTable("select code_d from daryaft1kh where   Noe=3 and  code_d='" & Val(TextBoxX1.Text) & "' and salmali=@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4  and code_dy='1'  ", set_data.id_salmali, set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da)
                ' The header is inserted only once; later ticks with the same TextBoxX1 number
                ' just attach rows.
                If dtab.Rows.Count < 1 Then
                    Dim cmd As New SqlCommand

                    cmd.Connection = ClsFunction.setcon()

                    cmd.CommandText = "insert into daryaft1kh(Noe,salmali,code_d,date,sharh,sanad,falag,nagde,code_g_daryaftkonande,code_k_daryaftkonande,code_m_daryaftkonande,code_t_daryaftkonande,code_t2_daryaftkonande,code_gv_daryaftkonande,code_zv_daryaftkonande,code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,code_gv_daramad,code_zv_daramad,mablag_nagd,sh_phish,shomare_parvand1, shomarePlak, date_fish, kolbadahi, tasgit ,  code_a, code_sh, code_b, code_da, code_dy)values(@Noe,@salmali,@code_d,@date,@sharh,@sanad,@falag,@nagde,@code_g_daryaftkonande,@code_k_daryaftkonande,@code_m_daryaftkonande,@code_t_daryaftkonande,@code_t2_daryaftkonande,@code_gv_daryaftkonande,@code_zv_daryaftkonande,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@code_gv_daramad,@code_zv_daramad,@mablag_nagd,@sh_phish,@shomare_parvand1, @shomarePlak, @date_fish, @kolbadahi, @tasgit ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    cmd.Parameters.AddWithValue("@Noe", "3")
                    cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    ' An empty box means auto-numbering; otherwise the typed number is used as
                    ' given.
                    If Trim(TextBoxX1.Text) = "" Then
                        cmd.Parameters.AddWithValue("@code_d", max_code)
                    Else
                        cmd.Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
                    End If
                    cmd.Parameters.AddWithValue("@date", TextBoxX2.Text)
                    cmd.Parameters.AddWithValue("@sharh", t3.Text)
                    cmd.Parameters.AddWithValue("@sanad", "0")

                    cmd.Parameters.AddWithValue("@falag", "0")

                    cmd.Parameters.AddWithValue("@nagde", False)

                    ' The payee codes come from the public code_*b fields, and the gv/zv columns
                    ' are fixed at 0.
                    cmd.Parameters.AddWithValue("@code_g_daryaftkonande", code_gb)
                    cmd.Parameters.AddWithValue("@code_k_daryaftkonande", code_kb)
                    cmd.Parameters.AddWithValue("@code_m_daryaftkonande", code_mb)
                    cmd.Parameters.AddWithValue("@code_t_daryaftkonande", code_tb)
                    cmd.Parameters.AddWithValue("@code_t2_daryaftkonande", code_t2b)
                    cmd.Parameters.AddWithValue("@code_gv_daryaftkonande", 0)
                    cmd.Parameters.AddWithValue("@code_zv_daryaftkonande", 0)

                    ' Income-account columns and all cash or slip fields are stored as zero or
                    ' empty for this header type.
                    cmd.Parameters.AddWithValue("@code_g_daramad", 0)
                    cmd.Parameters.AddWithValue("@code_k_daramad", 0)
                    cmd.Parameters.AddWithValue("@code_m_daramad", 0)
                    cmd.Parameters.AddWithValue("@code_t_daramad", 0)
                    cmd.Parameters.AddWithValue("@code_t2_daramad", 0)
                    cmd.Parameters.AddWithValue("@code_gv_daramad", 0)
                    cmd.Parameters.AddWithValue("@code_zv_daramad", 0)
                    cmd.Parameters.AddWithValue("@mablag_nagd", 0)
                    cmd.Parameters.AddWithValue("@sh_phish", "")
                    cmd.Parameters.AddWithValue("@shomarePlak", "")
                    cmd.Parameters.AddWithValue("@date_fish", "")
                    cmd.Parameters.AddWithValue("@kolbadahi", 0)
                    cmd.Parameters.AddWithValue("@tasgit", "")
                    cmd.Parameters.AddWithValue("@shomare_parvand1", "")


                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", "1")
                    ' The insert runs on the connection from setcon, which must already be open
                    ' because ExecuteNonQuery does not open it.
                    Try
                        cmd.ExecuteNonQuery()

                        ' Recovers the generated number by recomputing max_code and subtracting 1,
                        ' which equals the inserted code_d only if no other header was added in
                        ' between.
                        If Trim(TextBoxX1.Text) = "" Then
                            TextBoxX1.Text = max_code() - 1

                        End If
                    Catch ex As Exception
                        ' On insert failure the method returns before IdNe is written, so the row
                        ' stays ticked in the grid but is not attached.
                        Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                        Exit Sub
                    End Try

                End If

                ' Writes the header number into IdNe for this row's Id, attaching it whether the
                ' header was just created or already existed.
                objDbfunctions.FunQry("update  daryaft2 set  IdNe='" + Val(TextBoxX1.Text).ToString + "'  where Id='" + Val(DataGridView1.CurrentRow.Cells(35).Value.ToString).ToString + "'  ", ClsFunction.DataType.DataTable)

                Dim i1 As Integer
                Dim sum As Double = 0
                Dim tedad_tik As Double = 0
                ' Same count-and-total pass as in the untick branch, so both fields always reflect
                ' every ticked row.
                If DataGridView1.RowCount > 0 Then
                    For i1 = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(i1).Cells(0).Value = True Then
                            sum = sum + Val(DataGridView1.GetRow(i1).Cells(4).Value.ToString)
                            tedad_tik = tedad_tik + 1
                        End If
                    Next
                End If
                t2.Text = tedad_tik
                t1.Text = sum.ToString("N0")
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Mouse-up is used so the tick is read after the grid has handled the click.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Entekhab()
    End Sub

    ''' <summary>
    ''' Space toggles the checkbox from the keyboard, so the same handling runs on key-up.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Space Then
            Entekhab()
        End If
    End Sub

End Class
