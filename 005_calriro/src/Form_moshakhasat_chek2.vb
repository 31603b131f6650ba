' Edits the extra details that Form_sorataglam2 attaches to one of its document rows (t1's number,
' date, amount, payee account and dependent account, TextBoxX3, phone, address and two bank
' fields). db_show fills the fields, either from the saved moshakashat_chek_k row or, if none
' exists, from the owner form's first grid row plus account lookups, and may reserve a number
' through max_sh_chek. F4 runs sabt, which updates sanad2 and moror_dasta_chek and then closes,
' and FormClosing re-validates new entries. The Public code_* fields carry the chosen account
' codes between loading, resets and saving, and every query is limited by the global code_a,
' code_sh, code_b, code_da and code_dy values. Option Compare Text makes the = and <> string tests
' below case-insensitive.
Option Compare Text
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.SqlClient
Public Class Form_moshakhasat_chek2
    ''' <summary>
    ''' Account codes shared by db_show, both update methods, the picker filters and the
    ''' dependent-account lookup. They are zeroed by every reset path (F2, ToolStripButton1,
    ''' unchecking CheckBox1). They are Public, so other classes can also read or write them.
    ''' </summary>
    Public code_g, code_k, code_m, code_t, code_t2, code_groh, code_zirgroh As Integer
    ''' <summary>
    ''' Set to 0 when the form is shown and to 1 after sabt has written to the database. Nothing in
    ''' this class reads it.
    ''' </summary>
    Dim esc As Integer
    ''' <summary>
    ''' Entering TextBoxX1 or TextBoxX4 sends focus straight to BindingNavigator1, so neither box
    ''' can be typed into. Their text comes only from code.
    ''' </summary>
    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter, TextBoxX4.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub
    ''' <summary>
    ''' Chooses the default text for TextBoxX3 from samat.NoeDarvaghChek in the first matching row.
    ''' 1 returns s, 2 returns Form_sorataglam2.TextBox3 trimmed, 3 returns the name from
    ''' amzakonadegan. Any other value, no samat row, or no amzakonadegan match returns "". Example:
    ''' mode 3 with two valid rows whose code is 5 and 8 returns row 8's name because of ORDER BY
    ''' code DESC.
    ''' </summary>
    Private Function setdarvagh(ByVal s As String) As String

        Dim dtab_samata As New DataTable
        dtab_samata = objDbfunctions.FunQry(" select NoeDarvaghChek from samat where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

        ' The default result covers the missing-row and unknown-mode cases. Val of an empty or
        ' null column gives 0, which matches none of the three modes.
        setdarvagh = ""
        If dtab_samata.Rows.Count > 0 Then
            If Val(dtab_samata.Rows(0).Item(0).ToString) = 1 Then setdarvagh = s
            If Val(dtab_samata.Rows(0).Item(0).ToString) = 2 Then setdarvagh = Trim(Form_sorataglam2.TextBox3.Text)

            If Val(dtab_samata.Rows(0).Item(0).ToString) = 3 Then
                Dim dtab_amzakonade_chekkashi As New Data.DataTable

                Dim ccom_amza As New SqlCommand
                ccom_amza.Connection = setcon()
                ' A row qualifies only if its date_as..date_ta range includes the document date
                ' and its amzakonade equals the literal given. The highest code wins when several
                ' qualify.
                ccom_amza.CommandText = "select name from amzakonadegan where date_as<=@date_sanad and date_ta>=@date_sanad and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY code DESC"
                ccom_amza.CommandType = CommandType.Text
                ' Concatenating "" turns a Nothing date_sanad into an empty string, so
                ' AddWithValue always gets a value.
                ccom_amza.Parameters.AddWithValue("@date_sanad", Form_sorataglam2.date_sanad & "")
                ' The SQL text references @code_a..@code_dy, so add_shart_params must be called
                ' before fill_table. Without it, execution fails for undeclared parameters.
                add_shart_params(ccom_amza)
                dtab_amzakonade_chekkashi = fill_table(ccom_amza)

                If dtab_amzakonade_chekkashi.Rows.Count > 0 Then
                    setdarvagh = dtab_amzakonade_chekkashi.Rows(0).Item(0).ToString.Trim
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Fills the form for the owner's current document row. Val(t4) &gt; 0 switches the editable
    ''' fields off and anything else switches them on. A saved row is then loaded, or defaults are
    ''' built, and finally the dependent account is looked up from whatever code_* values resulted.
    ''' </summary>
    Sub db_show()
        Dim dtab As New System.Data.DataTable
        ' TextBoxX1, TextBoxX4 and TextBoxX5 are not in either list. TextBoxX1 and TextBoxX4 stay
        ' unenterable through the Enter handler above.
        If Val(Form_sorataglam2.t4.Text) > 0 Then
            CheckBox1.Enabled = False
            t1.Enabled = False
            TextBox1.Enabled = False
            TextBoxX2.Enabled = False
            TextBoxX3.Enabled = False
            TextBoxX6.Enabled = False
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            ToolStripButton1.Enabled = False
            TextBoxX7.Enabled = False
            TextBoxX8.Enabled = False
        Else
            CheckBox1.Enabled = True
            t1.Enabled = True
            TextBox1.Enabled = True
            TextBoxX2.Enabled = True
            TextBoxX3.Enabled = True
            TextBoxX6.Enabled = True
            TextBox2.Enabled = True
            TextBox3.Enabled = True
            TextBoxX7.Enabled = True
            TextBoxX8.Enabled = True
            ToolStripButton1.Enabled = True
        End If
        If Val(t1.Text) > 0 Then
        End If
        ' Cleared first so that if the query below throws, the outer Catch leaves TextBoxX3 empty
        ' rather than showing a previous row's text.
        TextBoxX3.Text = ""

        Try
            ' Looks up the saved row by fiscal year, scope, r = RSanad and code_s = Val(t4). When
            ' t4 is empty, code_s is 0.
            dtab = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,code_hd ,name_h,vagh,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d, Telephone,Adres,shomare,ShomareSheba,Nazadebank from moshakashat_chek_k where salmali=" & id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and r=" & Form_sorataglam2.RSanad & " and code_s=" & Val(Form_sorataglam2.t4.Text) & "", DataType.DataTable)

            ' Columns 0 to 11 are read by position, so their order must match the SELECT list
            ' above. The later fields are read by name.
            If dtab.Rows.Count > 0 Then
                TextBox1.Text = Trim(dtab.Rows(0).Item(0).ToString)
                TextBoxX1.Text = Trim(dtab.Rows(0).Item(1).ToString)
                Try
                    TextBoxX2.Text = Trim(dtab.Rows(0).Item(2).ToString)
                Catch ex As Exception
                    TextBoxX2.Text = ""
                End Try
                TextBoxX4.Text = Trim(dtab.Rows(0).Item(3).ToString)
                TextBoxX3.Text = Trim(dtab.Rows(0).Item(4).ToString)
                code_g = Val(dtab.Rows(0).Item(5).ToString)
                code_k = Val(dtab.Rows(0).Item(6).ToString)
                code_m = Val(dtab.Rows(0).Item(7).ToString)
                code_t = Val(dtab.Rows(0).Item(8).ToString)
                code_t2 = Val(dtab.Rows(0).Item(9).ToString)
                code_groh = Val(dtab.Rows(0).Item(10).ToString)
                code_zirgroh = Val(dtab.Rows(0).Item(11).ToString)
                ' Val turns a null or empty shomare into 0, so t1 shows "0" rather than blank.
                t1.Text = Val(dtab.Rows(0).Item("shomare").ToString)
                TextBox2.Text = Trim(dtab.Rows(0).Item("Telephone").ToString)
                TextBox3.Text = Trim(dtab.Rows(0).Item("Adres").ToString)
                TextBoxX7.Text = Trim(dtab.Rows(0).Item("ShomareSheba").ToString)
                TextBoxX8.Text = Trim(dtab.Rows(0).Item("Nazadebank").ToString)
            Else
                TextBoxX8.Text = ""
                TextBox1.Text = Trim(Form_sorataglam2.date_sanad)
                TextBoxX1.Text = Val(Form_sorataglam2.SumMabpay)
                TextBoxX7.Text = ""
                ' Codes are zeroed before the grid reads. If row 0 is missing or a cell value is
                ' Nothing, .ToString throws at that read. The outer Catch then skips the rest of
                ' this branch, and the fields not yet assigned keep these zero or blank values.
                code_g = 0
                code_k = 0
                code_m = 0
                code_t = 0
                code_t2 = 0
                TextBoxX2.Text = ""
                TextBoxX4.Text = ""
                code_groh = 0
                code_zirgroh = 0
                code_g = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(14).Value.ToString)
                code_k = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(15).Value.ToString)
                code_m = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(16).Value.ToString)
                code_t = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(17).Value.ToString)
                code_t2 = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(18).Value.ToString)
                code_groh = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(19).Value.ToString)
                code_zirgroh = Val(Form_sorataglam2.DataGridView1.Rows(0).Cells(20).Value.ToString)
                TextBoxX2.Text = Trim(Form_sorataglam2.DataGridView1.Rows(0).Cells(2).Value.ToString)
                ' vagh stays "" when the serch_hasab lookup finds no row or throws. The exception
                ' is swallowed here, so the rest of the defaults are still set.
                Dim vagh As String = ""
                Try
                    Dim dtab_serch_hasab1 As New Data.DataTable
                    Dim ccom_hasab As New SqlCommand
                    ccom_hasab.Connection = setcon()
                    ' Finds the account whose five codes equal the grid row's cells 14 to 18,
                    ' passed as trimmed strings. Only name_h is used from the result.
                    ccom_hasab.CommandText = " select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                    ccom_hasab.CommandType = CommandType.Text
                    ccom_hasab.Parameters.AddWithValue("@salmali", Trim(id_salmali & ""))
                    ccom_hasab.Parameters.AddWithValue("@code_g", Trim(Form_sorataglam2.DataGridView1.Rows(0).Cells(14).Value.ToString))
                    ccom_hasab.Parameters.AddWithValue("@code_k", Trim(Form_sorataglam2.DataGridView1.Rows(0).Cells(15).Value.ToString))
                    ccom_hasab.Parameters.AddWithValue("@code_m", Trim(Form_sorataglam2.DataGridView1.Rows(0).Cells(16).Value.ToString))
                    ccom_hasab.Parameters.AddWithValue("@code_t", Trim(Form_sorataglam2.DataGridView1.Rows(0).Cells(17).Value.ToString))
                    ccom_hasab.Parameters.AddWithValue("@code_t2", Trim(Form_sorataglam2.DataGridView1.Rows(0).Cells(18).Value.ToString))
                    add_shart_params(ccom_hasab)
                    dtab_serch_hasab1 = fill_table(ccom_hasab)
                    If dtab_serch_hasab1.Rows.Count > 0 Then
                        vagh = Trim(dtab_serch_hasab1.Rows(0).Item("name_h").ToString)
                    Else

                    End If
                Catch ex As Exception
                End Try
                TextBoxX4.Text = vagh
                ' With NoeDarvaghChek 1, the looked-up account name doubles as TextBoxX3's text.
                ' Modes 2 and 3 replace it, as setdarvagh describes.
                TextBoxX3.Text = setdarvagh(vagh)
                TextBoxX6.Text = ""
                TextBoxX5.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                t1.Text = ""
                ' A number is suggested only for a new entry (t4 empty) while the form is visible.
                ' max_sh_chek also marks the suggested sh_chek as vazeat 1, so each call reserves
                ' a row.
                If Form_sorataglam2.t4.Text = "" And Me.Visible Then
                    t1.Text = max_sh_chek()
                End If
            End If
        Catch ex As Exception

        End Try
        ' Runs after either branch, even if the Try failed. In that case it searches with zero
        ' codes.
        Dim dtab_vabaste As New Data.DataTable

        ' Only relations with ertabat > 0 count. The first row's code_v goes to TextBoxX6 and its
        ' name_m to TextBoxX5, and no row blanks both.
        dtab_vabaste = objDbfunctions.FunQry(" select code_v,name_m from ertabat_zirgroh_vabaste_show where code_groh=" & code_groh & " and code_zirgroh=" & code_zirgroh & " and  salmali=" & Trim(id_salmali) & " and code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

        If dtab_vabaste.Rows.Count > 0 Then
            TextBoxX6.Text = Trim(dtab_vabaste.Rows(0).Item(0).ToString)
            TextBoxX5.Text = Trim(dtab_vabaste.Rows(0).Item(1).ToString)
        Else

            TextBoxX6.Text = ""
            TextBoxX5.Text = ""
        End If

        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Escape closes the form, which still passes through the FormClosing checks. F2 works only
    ''' while ToolStripButton1 is enabled, that is, when Val(t4) is not positive, and repeats
    ''' ToolStripButton1's reset.
    ''' </summary>
    Private Sub Form_moshakhasat_chek2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 And ToolStripButton1.Enabled = True Then
            ' Must run before t1 is cleared, because its UPDATE matches sh_chek against the
            ' current Me.t1.Text.
            kali_kardan_chek(Val(t1.Text), 0)
            TextBox1.Text = Trim(Form_sorataglam2.date_sanad)
            TextBoxX1.Text = Val(Form_sorataglam2.SumMabpay)
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0
            TextBoxX2.Text = ""
            TextBoxX4.Text = ""
            code_groh = 0
            code_zirgroh = 0
            TextBoxX6.Text = ""
            TextBoxX5.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""

            TextBoxX3.Text = ""
            t1.Text = ""
            If Form_sorataglam2.t4.Text = "" And Me.Visible Then
                t1.Text = max_sh_chek()
            End If
        End If
    End Sub
    ''' <summary>
    ''' For a new entry (t4 0 or empty), CheckBox1 is ticked before loading. Setting Checked from
    ''' code raises CheckedChanged, which is empty, not Click, so CLICK_CHEK does not run here.
    ''' </summary>
    Private Sub Form_moshakhasat_chek_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            If Val(Form_sorataglam2.t4.Text) = 0 Then
                CheckBox1.Checked = True
            End If
        Catch ex As Exception

        End Try

        db_show()
        esc = 0
    End Sub
    ''' <summary>
    ''' Enter (13) moves forward and Up arrow (38) moves back through the fields. The forward order
    ''' is t1, TextBox1, TextBoxX2, TextBoxX6, TextBoxX3, TextBoxX7, TextBoxX8, TextBox2, TextBox3,
    ''' then the Save button. Here Enter advances only when tabdil's conversion of the text passes
    ''' IsDate; otherwise an error box is shown and focus stays.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = 38 Then
            t1.Focus()
        End If

        If e.KeyCode = 13 Then
            If IsDate(tabdil(TextBox1.Text)) Then
                TextBoxX2.Focus()
            Else
                ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter checks TextBoxX4, the account name filled by the lookup, rather than the code typed in
    ''' TextBoxX2 itself. F1 opens Form_entakhab_hasab1a modally, and its result is not read here.
    ''' </summary>
    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = 13 Then

            If Trim(TextBoxX4.Text) <> "" Then
                TextBoxX6.Focus()

            Else

                ShowMessage(1, "لطفا دریافت کننده را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
        If e.KeyCode = 38 Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab1a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the dependent-account picker filtered to the current code_* values, but only if
    ''' db_goroh_show finds rows for them. The early Exit Sub on the empty path leaves shart set;
    ''' only the dialog path clears it afterwards.
    ''' </summary>
    Private Sub TextBoxX6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = 13 Then

            TextBoxX3.Focus()

        End If
        If e.KeyCode = 38 Then
            TextBoxX2.Focus()
        End If
        If e.KeyCode = Keys.F1 Then

            ' Example: with code_g=1, code_k=2 and the rest 0, shart becomes " and (code_g='1' and
            ' code_k='2' and code_m='0' and code_t='0' and code_t2='0' ) ".
            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g & "' and code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and code_t2='" & code_t2 & "' ) "
            Form_entakhab_hasab_vabaste11.db_goroh_show()
            If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                Form_entakhab_hasab_vabaste11.ShowDialog()
            Else
                ShowMessage(1, "برای حساب فوق حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Form_entakhab_hasab_vabaste11.shart = ""
        End If
    End Sub

    ''' <summary>
    ''' F1 opens Form_Entekhabe_Sharh with noe 1; TextBox3's F1 uses noe 2. Enter advances to
    ''' TextBoxX7 only when TextBoxX3 is not blank.
    ''' </summary>
    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_Entekhabe_Sharh.noe = 1
            Form_Entekhabe_Sharh.ShowDialog()
        End If
        If e.KeyCode = 13 Then
            If Trim(TextBoxX3.Text) <> "" Then
                TextBoxX7.Focus()
            Else
                ShowMessage(1, "لطفا در وجه را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = 38 Then
            TextBoxX6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the text as digits in the "####/##/##" pattern after removing slashes. For example,
    ''' typing 14020115 displays 1402/01/15. The caret is moved to the end because replacing Text
    ''' would otherwise reset it.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = Format(Val(Replace(TextBox1.Text, "/", "")), "####/##/##")
        TextBox1.SelectionStart = Len(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' SqlDataAdapter.Fill opens the command's connection if it is closed and restores its previous
    ''' state afterwards. The adapter is disposed when done.
    ''' </summary>
    Private Function fill_table(ByVal ccom As SqlCommand) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(ccom)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub add_shart_params(ByVal ccom As SqlCommand)
        ccom.Parameters.AddWithValue("@code_a", code_a & "")
        ccom.Parameters.AddWithValue("@code_sh", code_sh & "")
        ccom.Parameters.AddWithValue("@code_b", code_b & "")
        ccom.Parameters.AddWithValue("@code_da", code_da & "")
        ccom.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub

    ''' <summary>
    ''' Saves the form's values. A zero, empty or non-numeric t1 writes nothing and leaves the form
    ''' open. Otherwise it updates sanad2, then moror_dasta_chek through sabt_chek1, and closes.
    ''' </summary>
    Function sabt() As Boolean
        If Val(t1.Text) = 0 Then
            Exit Function
        End If
        Dim ccom As New SqlCommand
        ccom.Connection = setcon()
        ' Targets the sanad2 row with code_s = Val(t4) and r = RSanad and marks it chek = 1. If no
        ' row matches, ExecuteNonQuery just affects 0 rows without an error.
        ccom.CommandText = " update sanad2 set dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,vagh=@vagh,chek=@chek,code_t2d=@code_t2d,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d, Telephone = @tel, Adres = @adres,shomare=@shomare,ShomareSheba=@ShomareSheba,Nazadebank=@Nazadebank  where code_s=" & Val(Form_sorataglam2.t4.Text) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and r=" & Form_sorataglam2.RSanad & ""
        ccom.CommandType = CommandType.Text

        ccom.Parameters.AddWithValue("@dae_ch", Trim(TextBox1.Text))
        ccom.Parameters.AddWithValue("@code_hd", Trim(TextBoxX2.Text))
        ccom.Parameters.AddWithValue("@code_gd", code_g)
        ccom.Parameters.AddWithValue("@code_kd", code_k)
        ccom.Parameters.AddWithValue("@code_md", code_m)
        ccom.Parameters.AddWithValue("@code_td", code_t)
        ccom.Parameters.AddWithValue("@vagh", Trim(TextBoxX3.Text))
        ccom.Parameters.AddWithValue("@chek", 1)
        ccom.Parameters.AddWithValue("@code_t2d", code_t2)
        ccom.Parameters.AddWithValue("@code_goroh_d", code_groh)
        ccom.Parameters.AddWithValue("@code_zirgoroh_d", code_zirgroh)
        ccom.Parameters.AddWithValue("@tel", Trim(Me.TextBox2.Text))
        ccom.Parameters.AddWithValue("@adres", Trim(Me.TextBox3.Text))
        ccom.Parameters.AddWithValue("@shomare", Val(Me.t1.Text))
        ccom.Parameters.AddWithValue("@ShomareSheba", Trim(TextBoxX7.Text))
        ccom.Parameters.AddWithValue("@Nazadebank", Trim(TextBoxX8.Text))
        add_shart_params(ccom)
        ccom.Parameters.AddWithValue("@salmali", id_salmali & "")

        ' No Try here, so a database error stops sabt before sabt_chek1 and Close run.
        ccom.ExecuteNonQuery()
        sabt_chek1(Trim(Val(Me.t1.Text)), 0)
        esc = 1

        ' Close raises FormClosing. If validation cancels it, the form stays open although both
        ' updates are already committed.
        Me.Close()
    End Function

    ''' <summary>
    ''' Writes the form's amount, date, payee and codes into the moror_dasta_chek row that belongs
    ''' to the owner account g1..t2 with sh_chek = Val(Me.t1.Text). It sets that row's vazeat to 1.
    ''' </summary>
    Sub sabt_chek1(ByVal sh_chek As String, ByVal r As Integer)
        Dim ccom As New SqlCommand
        ccom.Connection = setcon()
        ccom.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d   where code_gb ='" & Val(Form_sorataglam2.g1) & "'  and   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_kb ='" & Val(Form_sorataglam2.k1) & "'and code_mb ='" & Val(Form_sorataglam2.m1) & "' and  code_tb ='" & Val(Form_sorataglam2.t1) & "'  and  code_t2b ='" & Val(Form_sorataglam2.t2) & "' and sh_chek='" & Val(Me.t1.Text) & "' "
        ccom.CommandType = CommandType.Text

        ' Commas are stripped before converting, so "1,250,000" is sent as 1250000. An empty
        ' TextBoxX1 cannot convert to Decimal and throws.
        ccom.Parameters.AddWithValue("@mablag", CType(Replace(Trim(TextBoxX1.Text), ",", ""), Decimal))
        ccom.Parameters.AddWithValue("@date_ch", Trim(TextBox1.Text))
        ccom.Parameters.AddWithValue("@code_dar", Trim(TextBoxX2.Text))
        ccom.Parameters.AddWithValue("@name_dar", Trim(TextBoxX4.Text))
        ccom.Parameters.AddWithValue("@code_g_dar", code_g)
        ccom.Parameters.AddWithValue("@code_k_dar", code_k)
        ccom.Parameters.AddWithValue("@code_m_dar", code_m)
        ccom.Parameters.AddWithValue("@code_t_dar", code_t)
        ccom.Parameters.AddWithValue("@vazeat", "1")
        ccom.Parameters.AddWithValue("@code_t2_dar", code_t2)
        ccom.Parameters.AddWithValue("@code_goroh_d", code_groh)
        ccom.Parameters.AddWithValue("@code_zirgoroh_d", code_zirgroh)
        add_shart_params(ccom)
        ccom.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Holds the grid flag read by kali_kardan_chek. Only that method uses it.
    ''' </summary>
    Dim chek As Boolean
    ''' <summary>
    ''' Undoes a saved entry, but only when column 12 of the owner grid's current row is True. It
    ''' zeroes the moror_dasta_chek row for Val(Me.t1.Text) and sets its vazeat back to 0, then
    ''' blanks the sanad2 row's fields and sets chek to 0.
    ''' </summary>
    Sub kali_kardan_chek(ByVal sh_chek As String, ByVal r As Integer)
        Try
            ' Any failure (no current row, a DBNull or non-Boolean value) is treated as False, so
            ' no update runs.
            chek = Form_sorataglam2.DataGridView1.CurrentRow.Cells(12).Value
        Catch ex As Exception
            chek = False
        End Try
        If chek = True Then
            Dim ccom As New SqlCommand
            ccom.Connection = setcon()
            ccom.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat, code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb ='" & Val(Form_sorataglam2.g1) & "'  and   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_kb ='" & Val(Form_sorataglam2.k1) & "'and code_mb ='" & Val(Form_sorataglam2.m1) & "' and  code_tb ='" & Val(Form_sorataglam2.t1) & "'  and  code_t2b ='" & Val(Form_sorataglam2.t2) & "' and sh_chek='" & Val(Me.t1.Text) & "' "

            ccom.CommandType = CommandType.Text

            ccom.Parameters.AddWithValue("@mablag", 0)
            ccom.Parameters.AddWithValue("@date_ch", "")
            ccom.Parameters.AddWithValue("@code_dar", 0)
            ccom.Parameters.AddWithValue("@name_dar", "")
            ccom.Parameters.AddWithValue("@code_g_dar", 0)
            ccom.Parameters.AddWithValue("@code_k_dar", 0)
            ccom.Parameters.AddWithValue("@code_m_dar", 0)
            ccom.Parameters.AddWithValue("@code_t_dar", 0)
            ccom.Parameters.AddWithValue("@vazeat", "0")
            ccom.Parameters.AddWithValue("@code_t2_dar", 0)
            ccom.Parameters.AddWithValue("@code_goroh_d", 0)
            ccom.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            add_shart_params(ccom)

            ccom.ExecuteNonQuery()

            Dim Ccom1 As New SqlCommand
            Ccom1.Connection = setcon()
            ' Same row selection as sabt's UPDATE (code_s = Val(t4), r = RSanad, scope and fiscal
            ' year), so it clears what sabt wrote there.
            Ccom1.CommandText = " update sanad2 set dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,vagh=@vagh,chek=@chek,code_t2d=@code_t2d,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d, Telephone = @tel, Adres = @adres  where code_s=" & Val(Form_sorataglam2.t4.Text) & " and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and r=" & Val(Trim(Form_sorataglam2.RSanad)) & ""
            Ccom1.CommandType = CommandType.Text

            Ccom1.Parameters.AddWithValue("@dae_ch", "")
            Ccom1.Parameters.AddWithValue("@code_hd", 0)
            Ccom1.Parameters.AddWithValue("@code_gd", 0)
            Ccom1.Parameters.AddWithValue("@code_kd", 0)
            Ccom1.Parameters.AddWithValue("@code_md", 0)
            Ccom1.Parameters.AddWithValue("@code_td", 0)
            Ccom1.Parameters.AddWithValue("@vagh", "")
            Ccom1.Parameters.AddWithValue("@chek", 0)
            Ccom1.Parameters.AddWithValue("@code_t2d", 0)
            Ccom1.Parameters.AddWithValue("@code_goroh_d", 0)
            Ccom1.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            Ccom1.Parameters.AddWithValue("@tel", "")
            Ccom1.Parameters.AddWithValue("@adres", "")
            Ccom1.Parameters.AddWithValue("@salmali", id_salmali & "")
            add_shart_params(Ccom1)

            Ccom1.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Only closes the form, which triggers the FormClosing checks. The database update itself is
    ''' done only by sabt.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F4 in any of these controls saves through sabt. The Escape branch does nothing; the form's
    ''' own KeyDown handles Escape.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBoxX6.KeyUp, TextBoxX1.KeyUp, TextBoxX4.KeyUp, TextBox1.KeyUp, TextBoxX2.KeyUp, TextBoxX3.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then

        End If
    End Sub
    ''' <summary>
    ''' Regroups the amount with thousands separators; for example 1250000 becomes 1,250,000. An
    ''' empty value (after removing commas) exits first, because CType of "" to Decimal would throw.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(Replace(TextBoxX1.Text, ",", "")) = "" Then Exit Sub
        TextBoxX1.Text = Format(CType(Replace(TextBoxX1.Text, ",", ""), Decimal), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

    End Sub

    ''' <summary>
    ''' Checks run only for a new entry (t4 empty) with a non-zero t1. Any other close goes through
    ''' unchecked. Each failed check shows its message, focuses the field and cancels the close, and
    ''' the checks run in order: number, date, payee name, dependent account, TextBoxX3.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Val(t1.Text) <> 0 And Form_sorataglam2.t4.Text = "" Then
            ' test_sh_chek also resets unreferenced moror_dasta_chek rows and, if the number is
            ' unusable, releases it and clears t1.
            If test_sh_chek() = False Then
                t1.Focus()
                e.Cancel = True
                Exit Sub
            End If
            If IsDate(tabdil(TextBox1.Text)) = False Then
                ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                e.Cancel = True

                Exit Sub
            End If
            If Trim(TextBoxX4.Text) = "" Then
                ShowMessage(1, "لطفا دریافت کننده را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX4.Focus()
                e.Cancel = True

                Exit Sub
            Else


                ' A dependent account in TextBoxX5 is required only when the picker has rows for
                ' the current codes. The cancel path leaves shart set, and the path that continues
                ' clears it.
                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g & "' and code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and code_t2='" & code_t2 & "' ) "
                Form_entakhab_hasab_vabaste11.db_goroh_show()
                If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 And Trim(TextBoxX5.Text) = "" Then
                    ShowMessage(1, "برای حساب فوق حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX6.Focus()
                    e.Cancel = True
                    Exit Sub
                End If


                Form_entakhab_hasab_vabaste11.shart = ""
                If Trim(TextBoxX3.Text) = "" Then
                    ShowMessage(1, "لطفا در وجه را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX3.Focus()
                    e.Cancel = True

                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a help page under buffer and Helpe_Name with the default handler. Any error from
    ''' Process.Start is ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(buffer & Form_Main_mali_a1.Helpe_Name + "Help_mali_files\Page434.htm")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged

    End Sub

    ''' <summary>
    ''' Up arrow goes back to TextBoxX8, and Enter goes on to TextBox3.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = 13 Then
            TextBox3.Focus()
        End If
        If e.KeyCode = 38 Then
            TextBoxX8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to TextBoxX8, and Up arrow goes back to TextBoxX3.
    ''' </summary>
    Private Sub TextBoxX7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX7.KeyDown
        If e.KeyCode = 13 Then
            TextBoxX8.Focus()
        End If
        If e.KeyCode = 38 Then
            TextBoxX3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to TextBox2, and Up arrow goes back to TextBoxX7.
    ''' </summary>
    Private Sub TextBoxX8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX8.KeyDown

        If e.KeyCode = 13 Then
            TextBox2.Focus()
        End If
        If e.KeyCode = 38 Then
            TextBoxX7.Focus()
        End If
    End Sub
    ''' <summary>
    ''' F4 saves from TextBoxX8 as well.
    ''' </summary>
    Private Sub TextBoxX8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX8.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then

        End If
    End Sub
    ''' <summary>
    ''' F4 saves from TextBoxX7 as well.
    ''' </summary>
    Private Sub TextBoxX7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX7.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then

        End If
    End Sub
    ''' <summary>
    ''' F4 in TextBox2 calls sabt here; TextBox2.KeyUp is also listed in the handler below.
    ''' </summary>
    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then

        End If
    End Sub
    ''' <summary>
    ''' F4 saves from TextBox3 as well.
    ''' </summary>
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp, TextBox2.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then

        End If
    End Sub
    ''' <summary>
    ''' Enter puts focus on the navigator and selects the Save button without clicking it, so a
    ''' further Enter or click closes the form. Up arrow goes to TextBoxX8, not TextBox2. F1 opens
    ''' Form_Entekhabe_Sharh with noe 2.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = 38 Then
            TextBoxX8.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Entekhabe_Sharh.noe = 2
            Form_Entekhabe_Sharh.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Runs on every key press in t1, not only Enter. KeyDown fires before the key changes the
    ''' text, so kali_kardan_chek acts on the number as it was before the edit.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        kali_kardan_chek(Val(t1.Text), 0)
        If e.KeyCode = Keys.Enter Then
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when t1 holds a non-zero number that is free in the owner account's
    ''' moror_dasta_chek rows. A zero number returns False before any database work.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        If Val(t1.Text) = 0 Then
            test_sh_chek = False
            Exit Function
        End If

        ' Resets every row in scope whose vazeat isn't '2', unless it is backed by a sanad2 row
        ' (chek='1') or a SoratAglam1 row with the same account codes, number and amount. The
        ' reset is not limited to the owner account. Example: row 105 with vazeat '1' whose number
        ' and amount match a saved sanad2 row keeps its vazeat, so the check below rejects 105.
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where vazeat<>'2' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & " and not EXISTS (select '1' from sanad2 where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=mab_bas  and chek='1'  ) " & "  and not EXISTS (select '1' from SoratAglam1 where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=SumMAb   ) ", DataType.DataTable)

        ' Assumed True here and turned False below if the account has no rows or the number is not
        ' free.
        test_sh_chek = True

        Dim dtab4 As DataTable = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & Form_sorataglam2.g1 & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_kb ='" & Form_sorataglam2.k1 & "'and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and   salmali='" & id_salmali & "' ", DataType.DataTable)

        If dtab4.Rows.Count > 0 Then
            ' Free means vazeat '0', NULL or ''. A missing row and a reserved row both fail the
            ' same way: the number is released, t1 is cleared and False is returned.
            dtab4 = objDbfunctions.FunQry(" SELECT sh_chek FROM moror_dasta_chek where  code_gb ='" & Form_sorataglam2.g1 & "'  and  code_kb ='" & Form_sorataglam2.k1 & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and   salmali='" & id_salmali & "' and sh_chek='" & Val(t1.Text) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", DataType.DataTable)
            If dtab4.Rows.Count < 1 Then
                ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                kali_kardan_chek(Val(t1.Text), 0)
                t1.Text = ""
                test_sh_chek = False
            End If
        Else
            test_sh_chek = False
        End If
    End Function
    ''' <summary>
    ''' Suggests the next number for the owner account and reserves it. It runs the same bulk reset
    ''' as test_sh_chek first. It returns 0 when dasta_chek has no row, the mode is not 0, 1 or 2,
    ''' or something throws before a value is set.
    ''' </summary>
    Public Function max_sh_chek() As Decimal
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where vazeat<>'2' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & " and not EXISTS (select '1' from sanad2 where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=mab_bas  and chek='1'  ) " & "  and not EXISTS (select '1' from SoratAglam1 where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=SumMAb   ) ", DataType.DataTable)
        max_sh_chek = 0
        Try

            Dim dtab_pishnahad As New Data.DataTable
            dtab_pishnahad = objDbfunctions.FunQry("select PishnahadChek from dasta_chek  where  code_g ='" & Form_sorataglam2.g1 & "'  and  code_k ='" & Form_sorataglam2.k1 & "'and code_m ='" & Form_sorataglam2.m1 & "' and  code_t ='" & Form_sorataglam2.t1 & "'  and  code_t2 ='" & Form_sorataglam2.t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
            If dtab_pishnahad.Rows.Count > 0 Then
                ' PishnahadChek picks the rule. Example with sh_chek 101 to 110, where 101 to 104
                ' and 106 are taken: mode 0 gives 105, the smallest free number; mode 2 gives 107,
                ' the smallest free number above the highest taken one (106).
                If dtab_pishnahad.Rows(0).Item(0) = 0 Then
                    max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & Form_sorataglam2.g1 & "'  and  code_kb ='" & Form_sorataglam2.k1 & "' and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null)", DataType.Int64).ToString)
                End If
                If dtab_pishnahad.Rows(0).Item(0) = 1 Then
                    ' Mode 1 takes the smallest free number within the lowest code_d value that
                    ' still has a free row.
                    max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & Form_sorataglam2.g1 & "'  and  code_kb ='" & Form_sorataglam2.k1 & "' and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null) and code_d=(SELECT MIN(code_d) FROM moror_dasta_chek where code_gb ='" & Form_sorataglam2.g1 & "'  and  code_kb ='" & Form_sorataglam2.k1 & "' and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null))", DataType.Int64).ToString)
                End If
                If dtab_pishnahad.Rows(0).Item(0) = 2 Then
                    ' In mode 2, isnull(...,0) makes an account with no taken rows start from its
                    ' smallest free number.
                    max_sh_chek = Val(objDbfunctions.FunQry(" SELECT top (1) (sh_chek)  FROM moror_dasta_chek where  code_gb ='" & Form_sorataglam2.g1 & "'  and  code_kb ='" & Form_sorataglam2.k1 & "' and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null)  and sh_chek>isnull(( SELECT top (1) (sh_chek)  FROM moror_dasta_chek where  code_gb ='" & Form_sorataglam2.g1 & "'  and  code_kb ='" & Form_sorataglam2.k1 & "' and code_mb ='" & Form_sorataglam2.m1 & "' and  code_tb ='" & Form_sorataglam2.t1 & "'  and  code_t2b ='" & Form_sorataglam2.t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  not (vazeat=0 or vazeat is null) order by  sh_chek DESC ) ,0)  order by sh_chek  ", DataType.Int64).ToString)
                End If
            End If

            ' Marks the chosen sh_chek as vazeat 1, so later calls skip it until a reset or
            ' kali_kardan_chek frees it. The Catch below swallows errors, so the number can be
            ' returned without being reserved.
            Dim Ccom As New SqlCommand
            Ccom.Connection = setcon()
            Ccom.CommandText = " update moror_dasta_chek set vazeat=@vazeat   where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek='" & max_sh_chek & "' and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

            Ccom.CommandType = CommandType.Text
            Ccom.Parameters.AddWithValue("@vazeat", "1")
            Ccom.Parameters.AddWithValue("@code_gb", Form_sorataglam2.g1 & "")
            Ccom.Parameters.AddWithValue("@code_kb", Form_sorataglam2.k1 & "")
            Ccom.Parameters.AddWithValue("@code_mb", Form_sorataglam2.m1 & "")
            Ccom.Parameters.AddWithValue("@code_tb", Form_sorataglam2.t1 & "")
            Ccom.Parameters.AddWithValue("@code_t2b", Form_sorataglam2.t2 & "")
            add_shart_params(Ccom)
            Ccom.ExecuteNonQuery()
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Leaving t1 with a non-zero value validates it. On failure focus returns to t1, and t1 has
    ''' already been cleared by test_sh_chek when the number was in use.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        If Val(t1.Text) <> 0 Then
            If test_sh_chek() = False Then
                t1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the entry. It releases the saved data for the current t1 first, restores the owner's
    ''' date and amount, zeroes the codes, and for a new entry suggests and reserves a fresh number.
    ''' TextBoxX7 and TextBoxX8 keep their text.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        kali_kardan_chek(Val(t1.Text), 0)
        TextBox1.Text = Trim(Form_sorataglam2.date_sanad)
        TextBoxX1.Text = Val(Form_sorataglam2.SumMabpay)
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        code_t2 = 0
        TextBoxX2.Text = ""
        TextBoxX4.Text = ""
        code_groh = 0
        code_zirgroh = 0
        TextBoxX6.Text = ""
        TextBoxX5.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""

        TextBoxX3.Text = ""
        t1.Text = ""
        If Form_sorataglam2.t4.Text = "" And Me.Visible Then
            t1.Text = max_sh_chek()
        End If
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged

    End Sub

    ''' <summary>
    ''' Only digits and Backspace (Chr(8)) are accepted. Any other key has its KeyChar overwritten.
    ''' </summary>
    Private Sub TextBoxX7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX7.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(System.Windows.Forms.Keys.Back) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
    ''' <summary>
    ''' Applies CheckBox1's state for a new entry only (t4 0 or empty). Unticked, it clears and
    ''' disables the fields and zeroes the codes. Ticked, it re-runs db_show, which re-enables the
    ''' fields, rebuilds the defaults and may reserve another number.
    ''' </summary>
    Private Sub CLICK_CHEK()

        If Val(Form_sorataglam2.t4.Text) = 0 Then
            If CheckBox1.Checked = False Then
                t1.Clear()
                TextBox1.Clear()
                TextBoxX1.Clear()
                TextBoxX2.Clear()
                TextBoxX3.Clear()
                TextBoxX4.Clear()
                TextBox2.Clear()
                TextBox3.Clear()
                t1.Enabled = False
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                TextBoxX7.Enabled = False
                TextBox1.Enabled = False
                TextBoxX2.Enabled = False
                TextBoxX3.Enabled = False
                TextBoxX6.Enabled = False
                TextBoxX8.Enabled = False
                code_g = 0
                code_k = 0
                code_m = 0
                code_t = 0
                code_t2 = 0
                code_groh = 0
                code_zirgroh = 0
                TextBoxX5.Clear()
                TextBoxX6.Clear()
            Else
                db_show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Click fires after Checked has toggled, so CLICK_CHEK sees the new state.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        CLICK_CHEK()

    End Sub

    ''' <summary>
    ''' F4 saves, and Space runs CLICK_CHEK for the current Checked value.
    ''' </summary>
    Private Sub CheckBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Space Then
            CLICK_CHEK()
        End If
    End Sub
End Class
