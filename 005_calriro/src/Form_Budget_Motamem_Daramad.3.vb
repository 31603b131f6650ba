' Fills and totals a supplementary budget form for the current codes and fiscal year, and keeps a
' per-user editing lock for it. When the form is shown, it sets the grid headers from the fiscal
' year's start, fills the grid, reads or creates the budje_date row and decides whether the form
' is read-only. If no other user holds the form, it records its own FrmFlag row. It then calls
' set_jammablag, which sums several tables into text boxes, derives the remaining boxes from them
' and locks or unlocks the current grid row. FormClosing deletes the FrmFlag row only when flag is
' False, which is the case in which Shown inserted it.
Option Compare Text

Partial Public Class Form_Budget_Motamem_Daramad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TextBoxX3, X4, X6, X7 and X10 from queries first, because the derived boxes at the end
    ''' parse those boxes' text. Relies on sabt_form already being set by the caller.
    ''' </summary>
    Private Sub set_jammablag()


        ' Rows with code_g=0 are deleted from all three tables before any sum, so they never reach
        ' the totals below.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)


        Dim data As New DataTable
        ' Uses the same filter as the next query plus s1 and s2 appended to the WHERE clause, so
        ' TextBoxX4 holds a narrower total. A SUM without GROUP BY returns one row even when
        ' nothing matches; its NULL value gives an empty ToString, and Val turns that into 0.
        data = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " ", ClsFunction.DataType.DataTable)
        If data.Rows.Count > 0 Then
            TextBoxX4.Text = Val(data.Rows(0)(0).ToString)
        Else
            TextBoxX4.Text = ""
        End If


        data = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If data.Rows.Count > 0 Then
            TextBoxX3.Text = Val(data.Rows(0)(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If

        ' For NoeMali 1 from year 1399, or NoeMali 3 from year 1402, only code_k=1 rows are
        ' counted here and the code_k<>1 rows go to TextBoxX10 at the second branch below.
        ' Otherwise all hazinejari rows are counted here, and TextBoxX10 takes another table.
        If (set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
            data = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_k=1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Else
            data = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        End If
        Dim datas As New DataTable
        Dim darsadhazine As Double = 0

        Dim mabazgasht As Double = 0


        ' Splits four budje_masaref amounts by their own percentages, using rows with Id 4, 5, 6
        ' or -2. The *h columns are amount*percent/100 and the *d columns
        ' amount*(100-percent)/100, each rounded. For example, MabMt 1000 with darsadmt 30 gives
        ' MabMth 300 and MabMtd 700. Only MabMth and MabMtd are read.
        datas = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If datas.Rows.Count > 0 Then
            ' If the query returns no row, both shares stay 0.
            darsadhazine = Val(datas.Rows(0)("MabMth").ToString)
            mabazgasht = Val(datas.Rows(0)("MabMtd").ToString)
        End If

        If data.Rows.Count > 0 Then
            ' The percentage share is added even when the hazinejari sum is empty, so TextBoxX7 is
            ' at least darsadhazine.
            TextBoxX7.Text = Val(data.Rows(0)(0).ToString) + darsadhazine

        Else
            TextBoxX7.Text = darsadhazine
        End If


        ' Each mab_boje_motamem is weighted by its sahm_jarie_motamem percent before summing. For
        ' example, 2000 at 40 and 1000 at 50 give 800+500=1300.
        data = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If data.Rows.Count > 0 Then
            TextBoxX6.Text = Val(data.Rows(0)(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If

        If (set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
            data = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_k<>1 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Else
            data = objDbfunctions.FunQry("select sum(mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        End If

        If data.Rows.Count > 0 Then
            ' The complementary share MabMtd is added here, so the two shares of each amount end
            ' up split between TextBoxX7 and TextBoxX10.
            TextBoxX10.Text = Val(data.Rows(0)(0).ToString) + mabazgasht
        Else
            TextBoxX10.Text = mabazgasht
        End If

        ' Commas are stripped so that formatted numbers still parse with Val. The order matters:
        ' X9 must exist before X8, and X1 before X2. With X3=10000, X6=6000, X7=5000 and X10=3000,
        ' this gives X9=4000, X5=1000, X8=1000, X1=8000 and X2=2000.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))


        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))

        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))

        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))


        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        ' Any exception is swallowed, including the one raised when the grid has no current row
        ' and CurrentRow is Nothing.
        Try
            If sabt_form = True Then

                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
            Else

                ' When editing is allowed, the row is opened but its first four cells stay
                ' read-only.
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False

                DataGridView1.CurrentRow.Cells.Item(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells.Item(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells.Item(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells.Item(3).ReadOnly = True

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A flag of False means Shown inserted this user's FrmFlag row. The delete matches that insert
    ''' on form name, user code, code '0', year and all five codes. When flag is True, no row of
    ''' this user exists, so nothing is removed.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        If flag = False Then

            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If

    End Sub

    ''' <summary>
    ''' Esc closes the form, F4 saves, F7 deletes and F8 edits.
    ''' </summary>
    Private Sub Form_Budget_Motamem_Daramad_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Form_Budget_Motamem_Daramad_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' For NoeMali 5, GroupPanel1 is hidden and the form is pinned to 836x649 by setting the
        ' minimum, maximum and current size to the same value.
        set_data.SetCodeBodje()
        If set_narmafzar.NoeMali = 5 Then
            Me.GroupPanel1.Visible = False
            Me.MinimumSize = New System.Drawing.Size(836, 649)
            Me.MaximumSize = New System.Drawing.Size(836, 649)
            Me.Size = New System.Drawing.Size(836, 649)
            Me.StartPosition = FormStartPosition.CenterScreen
        End If

        ' The title includes name_dy only for NoeMali 3.
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "             اصلاح و متمم مصوب بودجه - درآمدها و منابع تامین اعتبار - دهیاری " & name_dy & "_سال" & set_data.salmali
        Else
            Me.Text = "             اصلاح و متمم مصوب بودجه - درآمدها و منابع تامین اعتبار - سال" & set_data.salmali
        End If
    End Sub

    Private Sub Form_Budget_Pishnahadi_Daramad_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.LabelX28.Text = ArgaBe

        Dim data As New DataTable
        ' The first four characters of shoro are taken as the year, so "1401/01/01" gives 1401. If
        ' no row is found, sal keeps its previous value for the headers of columns 2 and 4.
        data = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If data.Rows.Count > 0 Then
            sal = Val(Mid(data.Rows(0)(0).ToString, 1, 4))
        End If
        Me.DataGridView1.Columns(2).HeaderText = sal.ToString
        Me.DataGridView1.Columns(4).HeaderText = sal.ToString

        ' The grid is filled before set_jammablag runs at the end, since that method changes
        ' DataGridView1.CurrentRow.
        dg_show()

        ' These defaults mean editable; the checks below can switch the form to read-only.
        sabt_form = False
        Me.SaveToolStripButton.Enabled = True
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton3.Enabled = True
        Me.PrintToolStripButton.Enabled = False

        Me.TextBoxX20.Enabled = False
        ' A true sabt_daramad_motamem marks the data as recorded and locks the form. If no
        ' budje_date row exists, one is inserted with today's date and a 0 flag, so later openings
        ' find it.
        data = objDbfunctions.FunQry("select date_motamem,sabt_daramad_motamem from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        If data.Rows.Count > 0 Then
            Me.TextBoxX20.Text = Trim(data.Rows(0)(0).ToString)
            If data.Rows(0)(1) = True Then
                sabt_form = True
                Me.SaveToolStripButton.Enabled = False
                Me.ToolStripButton1.Enabled = True
                Me.ToolStripButton3.Enabled = False
                Me.PrintToolStripButton.Enabled = True

                Me.TextBoxX20.Enabled = False
            End If
        Else
            TextBoxX20.Text = set_data.date_roze

            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = ClsFunction.setcon()
            cmd1.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem, sabt_daramad_motamem)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem, @sabt_daramad_motamem)"
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd1.Parameters.AddWithValue("@date_motamem", Trim(TextBoxX20.Text))
            cmd1.Parameters.AddWithValue("@sabt_daramad_motamem", 0)
            cmd1.ExecuteNonQuery()
        End If

        ' A stored but empty date falls back to today's date.
        If Trim(TextBoxX20.Text) = "" Then
            TextBoxX20.Text = set_data.date_roze
        End If

        Dim As1 As New DataGridViewCellStyle
        As1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = As1

        flag = False
        Dim dataflag1 As New DataTable
        ' Rows here exist only when flag_sabt_motamem is '1' for these codes and this year.
        dataflag1 = objDbfunctions.FunQry("select flag_daramad from budje_date  where ( flag_sabt_motamem='1') and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        ' Looks for the same form and codes held by a different user code.
        data = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Either condition makes the form read-only and sets flag True, so FormClosing deletes
        ' nothing. Otherwise this user's FrmFlag row is inserted, and FormClosing removes it
        ' later.
        If data.Rows.Count > 0 Or dataflag1.Rows.Count > 0 Then
            Me.SaveToolStripButton.Enabled = False
            Me.ToolStripButton1.Enabled = True
            Me.ToolStripButton3.Enabled = False
            Me.PrintToolStripButton.Enabled = True

            Me.TextBoxX20.Enabled = False
            flag = True
            sabt_form = True
        Else
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        End If

        ' Totals and row locking run last, after sabt_form has reached its final value.
        set_jammablag()
    End Sub
End Class
