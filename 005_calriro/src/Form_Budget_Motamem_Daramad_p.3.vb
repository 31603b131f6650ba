' Part of a form that shows and edits supplementary proposed budget revenues for the current unit
' (code_a, code_sh, code_b, code_da, code_dy) and fiscal year. On Shown it reads the fiscal-year
' start, fills the grid through dg_show, makes sure a budje_date row exists, and decides between
' editable and locked mode from the registration flag, the finalization flag and other users'
' open-form records. set_jammablag then builds the summary totals and applies that mode to the
' grid. sabt_form and flag are set in Shown and read later, by set_jammablag and by FormClosing.
' FormClosing removes the open-form record only when this instance inserted it.
Option Compare Text
Imports DevComponents.DotNetBar
Partial Public Class Form_Budget_Motamem_Daramad_p
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the summary boxes from the database and must run after sabt_form is settled,
    ''' because it ends by applying the grid's read-only state. An aggregate query without GROUP BY
    ''' always returns one row, so the Else branches are not reached for empty data. A NULL sum
    ''' becomes "" through ToString, and Val turns that into 0.
    ''' </summary>
    Private Sub set_jammablag()

        ' Clears rows with code_g=0 from the three proposal tables so they do not count in any of
        ' the sums below.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)

        Dim dtb As New DataTable
        ' Same revenue total as the next query, narrowed by the extra filter text in s1 and s2,
        ' which is appended directly to the WHERE clause.
        dtb = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            TextBoxX4.Text = Val(dtb.Rows(0).Item(0).ToString())
        Else
            TextBoxX4.Text = ""
        End If
        dtb = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dtb.Rows(0).Item(0).ToString())
        Else
            TextBoxX3.Text = ""
        End If


        ' In these modes only code_k=1 expense rows count as current expenditure here, and the
        ' code_k<>1 rows feed TextBoxX10 further down. In every other mode all expense rows count
        ' here, and TextBoxX10 takes the funding-source table instead.
        If (set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
            dtb = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Else
            dtb = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        End If


        Dim dty As New DataTable
        Dim mabmt As Double = 0
        Dim mabmtt As Double = 0
        ' Splits each budje_masaref amount for Id 4..6 or Id -2 by its percentage into a share
        ' (…h) and the remainder (…d). Example: MabMtP=1000 and darsadmtp=30 give MabMtPh=300 and
        ' MabMtPd=700. Only MabMtPh and MabMtPd are used below.
        dty = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dty.Rows.Count > 0 Then
            mabmt = Val(dty.Rows(0).Item("MabMtPh").ToString())
            mabmtt = Val(dty.Rows(0).Item("MabMtPd").ToString())
        End If
        If dtb.Rows.Count > 0 Then
            ' The current-expense total includes the share part from budje_masaref.
            TextBoxX7.Text = Val(dtb.Rows(0).Item(0).ToString()) + mabmt
        Else
            TextBoxX7.Text = mabmt
        End If


        ' Portion of revenue assigned to current spending, weighted by each row's
        ' sahm_jarie_motamem_p percentage. Example: 2000 at 40% plus 1000 at 10% gives 900.
        dtb = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_p*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dtb.Rows(0).Item(0).ToString())
        Else
            TextBoxX6.Text = ""
        End If


        If (set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
            dtb = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k<>1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Else
            dtb = objDbfunctions.FunQry("select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        End If

        ' TextBoxX10 adds the remainder part from budje_masaref to whichever non-current total was
        ' chosen above.
        If dtb.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dtb.Rows(0).Item(0).ToString()) + mabmtt
        Else
            TextBoxX10.Text = mabmtt
        End If
        ' Commas are removed before Val because Val stops at the first comma, so Val("1,234") is
        ' 1. Example: X3=1000, X6=600, X7=500, X10=300 give X9=400, X5=100, X8=100, X1=800,
        ' X2=200. X1 is assigned before X2 reads it, so this order must stay.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        ' The Try covers a grid with no current row, where CurrentRow is Nothing and the exception
        ' is ignored.
        Try
            If sabt_form = True Then
                Me.DataGridView1.CurrentRow.ReadOnly = True
                Me.DataGridView1.CurrentCell.ReadOnly = True
            Else
                Me.DataGridView1.CurrentRow.ReadOnly = False
                Me.DataGridView1.CurrentCell.ReadOnly = False
                ' In edit mode the first four cells of the row stay locked and only the remaining
                ' columns can be edited.
                Me.DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                Me.DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                Me.DataGridView1.CurrentRow.Cells(3).ReadOnly = True

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' flag is False only when Shown inserted this user's FrmFlag row. In that case the matching
    ''' row is deleted here. When another user held the form, or the budget was finalized, nothing
    ''' was inserted, so nothing is removed.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: Escape closes the form, F4 calls sabt, F7 calls delete and F8 calls
    ''' edite.
    ''' </summary>
    Private Sub Form_Budget_Motamem_Daramad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F7 Then
            delete()
        End If
        If e.KeyCode = Keys.F8 Then
            edite()
        End If
    End Sub

    ''' <summary>
    ''' SetCodeBodje runs before the unit codes in set_data are used by the rest of the form.
    ''' </summary>
    Private Sub Form_Budget_Motamem_Daramad_p_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        set_data.SetCodeBodje()
        ' In mode 5 the panel is hidden. Setting minimum, maximum and size to the same 836x649
        ' fixes the window at that size.
        If set_narmafzar.NoeMali = 5 Then
            Me.GroupPanel1.Visible = False
            Me.MinimumSize = New System.Drawing.Size(836, 649)
            Me.MaximumSize = New System.Drawing.Size(836, 649)
            Me.Size = New System.Drawing.Size(836, 649)
            Me.StartPosition = FormStartPosition.CenterScreen
        End If
        ' In mode 3 the title also carries the name in name_dy. Both titles end with the fiscal
        ' year.
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "                                                          اصلاح و متمم پیشنهادی بودجه - درآمدها و منابع تامین اعتبار - دهیاری " & name_dy & "_سال" & set_data.salmali
        Else
            Me.Text = "                                                          اصلاح و متمم پیشنهادی بودجه - درآمدها و منابع تامین اعتبار_سال" & set_data.salmali
        End If

    End Sub

    Private Sub Form_Budget_Pishnahadi_Daramad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        LabelX28.Text = ArgaBe

        Dim dtb As New DataTable
        ' sal is the first four characters of the fiscal year's start value, read as a number. If
        ' no row is found, sal keeps its previous value, and the three year column headers show
        ' it.
        dtb = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            sal = Val(Mid(dtb.Rows(0).Item(0).ToString(), 1, 4))
        End If
        Me.DataGridView1.Columns(2).HeaderText = sal.ToString
        DataGridView1.Columns(4).HeaderText = sal.ToString
        DataGridView1.Columns(11).HeaderText = sal.ToString
        dg_show()
        ' Default editable state, which the checks below may switch to locked.
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False

        Dim dt_shart As New DataTable
        dt_shart = objDbfunctions.FunQry("select date_motamem_p,sabt_daramad_motamem_p from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        ' When budje_date already has a row, its date fills TextBoxX20. A true
        ' sabt_daramad_motamem_p means the revenues are already registered, so the form switches
        ' to locked mode.
        If dt_shart.Rows.Count > 0 Then
            TextBoxX20.Text = Trim(dt_shart.Rows(0).Item(0).ToString())
            If dt_shart.Rows(0).Item(1) = True Then
                sabt_form = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False
            End If
        Else

            TextBoxX20.Text = set_data.date_roze
            ' With no budje_date row yet, one is created with today's date and the registration
            ' flag at 0. Later opens then take the branch above.
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon
            cmd.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem_p, sabt_daramad_motamem_p)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem_p, @sabt_daramad_motamem_p)"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.Parameters.AddWithValue("@date_motamem_p", Trim(TextBoxX20.Text))
            cmd.Parameters.AddWithValue("@sabt_daramad_motamem_p", 0)
            cmd.ExecuteNonQuery()
        End If

        ' Covers an existing budje_date row whose date is blank.
        If Trim(TextBoxX20.Text) = "" Then
            TextBoxX20.Text = set_data.date_roze
        End If


        Dim TSM As DataGridViewCellStyle = New DataGridViewCellStyle
        TSM.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = TSM

        ' Reset before the lock checks, so FormClosing deletes the open-form record unless a check
        ' below sets flag to True.
        flag = False


        Dim dtb1 As New DataTable
        ' A row comes back only when flag_sabt_p_motamem is '1' for this unit and year. Any such
        ' row forces locked mode.
        dtb1 = objDbfunctions.FunQry("select flag_daramad from budje_date  where ( flag_sabt_p_motamem='1') and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        ' Looks for another user (CodeKarbar different from the current one) who has this form
        ' open for the same unit and year.
        dtb = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Either condition gives read-only mode. flag=True also stops FormClosing from deleting a
        ' record this instance never created.
        If dtb.Rows.Count > 0 Or dtb1.Rows.Count > 0 Then
            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
            sabt_form = True

        Else
            ' Records this user as the holder of the form, so that other users opening it see it
            ' in the check above and get read-only mode.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        End If
        ' Runs last so the totals and the grid's read-only state reflect the final sabt_form
        ' value.
        set_jammablag()
    End Sub


End Class
