Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a query on the voucher's year and unit: @salmali and the five unit codes are added here,
    ''' further values are passed as name/value pairs.
    ''' </summary>
    Private Function SanadTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmd As New SqlCommand(sql)
        AddSanadFilter(cmd)
        For p As Integer = 0 To values.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(values(p)), values(p + 1))
        Next
        Return FillTable(cmd)
    End Function

    ''' <summary>
    ''' Lists the lines of voucher TextBox1 in the grid (the columns as the designer orders them:
    ''' row, account code, dependent code, account name, narration, debit, credit, cheque/slip
    ''' number, account levels, reference type, cheque flag, group, subgroup, detail 2, reference
    ''' number, line key r, selection, cost-centre levels) and totals debit and credit.
    ''' </summary>
    Sub db_show()
        dtab_d = SanadTable(" select sanad2.*, ROW_NUMBER() OVER(ORDER BY r) AS Row," &
                            " case when chek='1' then cast(shomare as nvarchar(50)) else sh_fish end as shomareA," &
                            " (select top(1) name_m from code_hasab c where c.salmali=sanad2.salmali and c.code_g=sanad2.code_g and c.code_k=sanad2.code_k and c.code_m=sanad2.code_m and c.code_t=sanad2.code_t and c.code_t2=sanad2.code_t2 and c.code_a=sanad2.code_a and c.code_sh=sanad2.code_sh and c.code_b=sanad2.code_b and c.code_da=sanad2.code_da and c.code_dy=sanad2.code_dy) as name_h" &
                            " from sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by r",
                            "@code_s", Val(TextBox1.Text))
        DataGridView1.DataSource = Nothing
        Dim names() As String = {"Row", "code_h", "code_mh", "name_h", "sharh_articl", "mab_bad", "mab_bas", "shomareA", "code_g", "code_k", "code_m", "code_t",
                                 "noe_atf", "chek", "code_goroh", "code_zirgoroh", "code_t2", "sh_atf", "r", "", "code_m1", "code_m2", "code_m3"}
        With DataGridView1
            .AutoGenerateColumns = False
            For c As Integer = 0 To Math.Min(names.Length, .Columns.Count) - 1
                .Columns(c).DataPropertyName = names(c)
            Next
            .DataSource = dtab_d
        End With
        TextBox2.ReadOnly = False
        If DataGridView1.Rows.Count > 0 Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
        End If
        Dim jam_bad As Decimal = 0, jam_bas As Decimal = 0
        For Each r As DataRow In dtab_d.Rows
            jam_bad += Val(r("mab_bad").ToString)
            jam_bas += Val(r("mab_bas").ToString)
        Next
        TextBox5.Text = jam_bad
        TextBox4.Text = jam_bas
        TextBox11.Text = jam_bad - jam_bas
        Dim styleAlt As New DataGridViewCellStyle
        styleAlt.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = styleAlt
    End Sub

    ''' <summary>
    ''' Loads voucher TextBox1: its header into the header boxes and its lines into the grid. A
    ''' number with no voucher clears the form. Leaving a voucher first removes its empty lines
    ''' (del_k), and the header row of a voucher left with no lines.
    ''' </summary>
    Public Sub db_show_k()
        Try
            If Val(TextBox1.Text) <> id And id > 0 Then
                del_k(id)
                Dim nLines As DataTable = SanadTable("select count(*) from sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", id)
                If Val(nLines.Rows(0)(0).ToString) = 0 Then
                    SanadTable("delete from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", id)
                End If
                id = 0
            End If

            Dim dt1 As DataTable = SanadTable("select * from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", Val(TextBox1.Text))
            If dt1.Rows.Count > 0 Then
                id = Val(TextBox1.Text)
                Dim r As DataRow = dt1.Rows(0)
                TextBox2.Text = Trim(r("date_s").ToString)
                TextBox3.Text = Trim(r("sharh").ToString)
                If dt1.Columns.Contains("Atf") Then TextboxX_fensaro1.Text = Trim(r("Atf").ToString)
                CheckBox2.Checked = Bit(r("sabt_m"))
                CheckBox3.Checked = Bit(r("sabt_g"))
                If dt1.Columns.Contains("SabtKonandeh") Then SabtKonandeh = r("SabtKonandeh").ToString.Trim
                If dt1.Columns.Contains("Creator") Then Creator = r("Creator").ToString.Trim
                Try
                    ComboBox1.SelectedIndex = Val(r("noe").ToString)
                Catch ex As Exception
                End Try
                ComboBox1.Enabled = Not CheckBox2.Checked
                db_show()
                CheckBox1.Checked = Bit(r("taraz"))
            Else
                reset()
                id = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes the empty lines of a voucher: no amount on either side, or no account code.
    ''' </summary>
    Private Sub del_k(ByVal code_s As Integer)
        SanadTable(" delete from sanad2 where code_s=@code_s and ((mab_bad=0 and mab_bas=0) or (code_h='0' or code_h is null or code_h='')) and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", code_s)
    End Sub

    Private Sub del_k()
        del_k(CInt(Val(TextBox1.Text)))
    End Sub

    ''' <summary>
    ''' Frees cheque-book entries that no voucher line uses any more (as Form_sanad_h does):
    ''' entries not yet cashed (vazeat 2) whose account, number and amount match no cheque line.
    ''' </summary>
    Private Sub ChekShomareChek()
        SanadTable(" update moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0',code_k_dar='0',code_m_dar='0',code_t_dar='0',code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0'" &
                   " where vazeat<>'2' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" &
                   " and not exists (select '1' from sanad2 where sanad2.code_a=moror_dasta_chek.code_a and sanad2.code_sh=moror_dasta_chek.code_sh and sanad2.code_b=moror_dasta_chek.code_b and sanad2.code_da=moror_dasta_chek.code_da and sanad2.code_dy=moror_dasta_chek.code_dy" &
                   " and moror_dasta_chek.code_gb=code_g and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2 and moror_dasta_chek.sh_chek=shomare and moror_dasta_chek.mablag=mab_bas and chek='1')")
    End Sub

    ''' <summary>
    ''' Creates voucher TextBox1 (the next free number when the box is empty): its header row in
    ''' sanad1 and an empty first line, then shows it. Refused while the year's temporary accounts
    ''' are closed. A number that already exists is left as it is.
    ''' </summary>
    Private Function insert() As Boolean
        If SanadTable("select top(1) code_s from sanad1 where noe='1' and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy").Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " حسابهای موقت بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim code_s As Integer = IIf(Trim(TextBox1.Text) = "", SanadDateCheck.MaxCode("sanad1"), CInt(Val(TextBox1.Text)))
        If SanadTable("select code_s from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", code_s).Rows.Count > 0 Then
            Return True
        End If
        SanadTable("insert into sanad2 (salmali,code_s,r,mab_bad,mab_bas,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,sharh_articl,Ersal)" &
                   " values (@salmali,@code_s,1,0,0,0,@code_a,@code_sh,@code_b,@code_da,@code_dy,0,@sharh_articl,0)",
                   "@code_s", code_s, "@sharh_articl", IIf(CopySharhKoli, Trim(TextBox3.Text), ""))
        SanadTable("insert into sanad1 (noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy,Creator,Ersal)" &
                   " values (@noe,@salmali,@code_s,@code_s,@date_s,@sharh,0,0,0,@code_a,@code_sh,@code_b,@code_da,@code_dy,@Creator,0)",
                   "@noe", Math.Max(ComboBox1.SelectedIndex, 0), "@code_s", code_s, "@date_s", Trim(TextBox2.Text), "@sharh", Trim(TextBox3.Text), "@Creator", If(set_data.name_karbar, ""))
        id = code_s
        If Val(TextBox1.Text) <> code_s Then
            TextBox1.Text = code_s
        End If
        TextboxX_fensaro1.Text = code_s
        db_show()
        Return True
    End Function

    ''' <summary>
    ''' Clears the form for a new voucher, after freeing unused cheque-book entries.
    ''' </summary>
    Sub ne()
        Try
            ChekShomareChek()
        Catch ex As Exception
        End Try
        TextBox2.ReadOnly = False
        TextBox1.Clear()
        id = 0
        noe = 0
        rid = -1
        rindex = -1
        mh = 0
        m_r = -2
        ListBox1.Items.Clear()
        TextBox2.Text = date_roze
        TextBox3.Clear()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        DataGridView1.DataSource = Nothing
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox11.Clear()
        TextBoxX1.Clear()
        TextboxX_fensaro1.Clear()
        ComboBox1.Enabled = True
        Try
            ComboBox1.SelectedIndex = 0
        Catch ex As Exception
        End Try
        ActiveControl = TextBox2
        TextBox2.SelectAll()
    End Sub

    ''' <summary>
    ''' Prints the expense voucher of voucher TextBox1 in the layout samat.FormatSanadhazine names.
    ''' This form holds the layouts 3, 4 and 7 of the village forms; the other layouts are printed
    ''' with the nearest of them (the report classes carry no layout of their own here).
    ''' </summary>
    Public Sub print_SanadHazine(ByVal ChapMostagim As Boolean)
        Try
            dtFormatSanadhazine = SanadTable(" select FormatSanadhazine,FormaResidChek,ChapDarvaghSanadHazine from samat where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
            Dim noe_format As Integer = 0
            If dtFormatSanadhazine.Rows.Count > 0 Then noe_format = Val(dtFormatSanadhazine.Rows(0)(0).ToString)
            Select Case noe_format
                Case 3, 4
                    SanadHazine4Deh(ChapMostagim)
                Case 5, 6
                    SanadHazine7Deh(ChapMostagim)
                Case Else
                    SanadHazine3Deh(ChapMostagim)
            End Select
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after a voucher is posted, off the UI thread: hands the voucher to the main window's
    ''' sending of village vouchers (Form_Main_mali_a1.ersalsamanekeshvar), which sends only when
    ''' that is switched on and a connection exists.
    ''' </summary>
    Private Sub check_mostanadat_sanad(ByVal mysanad As Object)
        Try
            ' The default instance is per thread, so the open main window is looked up instead.
            For Each f As Form In Application.OpenForms
                If TypeOf f Is Form_Main_mali_a1 Then
                    CType(f, Form_Main_mali_a1).ersalsamanekeshvar(CType(mysanad, Form_Main_mali_a1.MyDetailSanad), True)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Typing a voucher number loads that voucher (as Form_sanad_ha1Del does); a number past the last
    ''' voucher, or below one, is refused.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> "" And Me.Visible = True Then
            If Val(TextBox1.Text) <= 0 Then
                TextBox1.Text = ""
                Pmsgbox.ShowMessage(1, "شماره سند کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(TextBox1.Text) >= SanadDateCheck.MaxCode("sanad1") Then
                TextBox1.Text = ""
                Pmsgbox.ShowMessage(1, "شماره سند مورد نظر بزرگتر از آخرین سند می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        db_show_k()
        ListBox1.Items.Clear()
        TextBoxX1.Clear()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    ' The voucher's flags are bit columns: True/False (or 1/0 from older rows), empty when null.
    Private Shared Function Bit(ByVal v As Object) As Boolean
        If v Is Nothing OrElse IsDBNull(v) Then Return False
        If TypeOf v Is Boolean Then Return CBool(v)
        Return Val(v.ToString) <> 0 Or String.Equals(Trim(v.ToString), "True", StringComparison.OrdinalIgnoreCase)
    End Function
End Class
