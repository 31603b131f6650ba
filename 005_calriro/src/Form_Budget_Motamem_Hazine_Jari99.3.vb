' Loads one budget's current-expenditure rows into a grid with a totals row, derives related
' summary totals into text boxes, and guards the form with a per-user lock row. On Shown, the form
' reads the fiscal-year start and the stored date and finalized state from budje_date, creating
' that row if it is missing. It then claims or respects the FrmFlag lock and calls set_jammablag
' to fill the totals. Every query is filtered by the same set_data organisation codes and
' fiscal-year id, so all values refer to one budget unit and year. FormClosing removes the lock
' only when this instance created it.
Option Compare Text
Imports System.Data.SqlClient

Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports System.ComponentModel



Partial Public Class Form_Budget_Motamem_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView1 from budje_pishnahadi_hazinejari_show. The noe column marks detail rows
    ''' '1' and the single totals row '2', and ORDER BY noe, code_h places the totals row last.
    ''' </summary>
    Private Sub dg_show()
        Dim str As String = ""
        Dim qr As String
        Dim dt As New DataTable
        qr = " select code_h,name_t2,tadad_motamem_P,mab_motamem_P,tadad_motamem,mab_motamem,code_g,code_k,code_m,code_t,code_t2,'1' as noe "
        ' Each correlated subquery matches on a longer prefix of the account codes (g,k; then
        ' g,k,m; then g,k,m,t), plus year and organisation codes, to look up the kol, moein and
        ' tafsili names. TOP(1) keeps one name if several rows match.
        qr = qr + ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k )  as name1  "
        qr = qr + " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g   and  budje_pishnahadi_hazinejari_show.code_k=code_k    and  budje_pishnahadi_hazinejari_show.code_m=code_m     )  as name2  "
        qr = qr + " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k  and  budje_pishnahadi_hazinejari_show.code_m=code_m    and  budje_pishnahadi_hazinejari_show.code_t=code_t   )  as name3  "
        ' The s1 and s2 fields and the empty local str are appended as extra filter text, so they
        ' must be empty or begin with " and ...". The same suffix is repeated in the union branch
        ' so both halves see identical rows.
        qr = qr + " from budje_pishnahadi_hazinejari_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & str & "  "
        ' An aggregate without GROUP BY always yields one row, even when nothing matches, so the
        ' result holds at least this totals row. Its count columns are literal '0' and only the
        ' two amount columns are summed. Column order must match the first SELECT, since UNION
        ' binds columns by position.
        qr = qr + " union select '','جمع' as a,'0',sum(mab_motamem_P),'0',sum(mab_motamem),'0','0','0','0','0','2' as noe,'','','' from budje_pishnahadi_hazinejari_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & str & "  order by noe, code_h"


        dt = objDbfunctions.FunQry(qr, ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        ' With auto-generation off, grid columns are bound by index. Column 11 gets no
        ' DataPropertyName and stays unbound. Reordering designer columns would shift every
        ' mapping below.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "tadad_motamem_P"
        DataGridView1.Columns(3).DataPropertyName = "mab_motamem_P"
        DataGridView1.Columns(4).DataPropertyName = "tadad_motamem"
        DataGridView1.Columns(5).DataPropertyName = "mab_motamem"

        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"
        DataGridView1.Columns(12).DataPropertyName = "name3"
        DataGridView1.Columns(13).DataPropertyName = "name2"
        DataGridView1.Columns(14).DataPropertyName = "name1"

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Because of the guaranteed totals row, this condition holds whenever the query returns,
        ' and the highlighted last row is the totals row.
        If dt.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If

        ' Errors are swallowed here. For example, Rows(0).Cells(4) throws if the grid has no rows
        ' or fewer than five columns.
        Try
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else


                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' Cell 4 is bound to tadad_motamem, so focus lands on the first editable count.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Recomputes the summary text boxes from the database and then sets the current row's
    ''' read-only state. Val of a SUM over no rows (DBNull rendered as "") gives 0, so empty tables
    ''' yield zeros instead of errors.
    ''' </summary>
    Private Sub set_jammablag()

        ' These deletes carry no year or organisation filter, so they remove every row with
        ' code_g=0 in all three tables.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        Dim dt As New DataTable
        Dim str As String = ""

        dt = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)

        Else
            TextBoxX3.Text = ""
        End If
        'end jam manabe

        dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Dim dtm As New DataTable
        ' For budje_masaref rows with Id 4 to 6 or -2, each amount is split by its percentage
        ' column. The *h columns take amount*percent/100 and the *d columns take the remainder.
        ' Example: MabMt=1000, darsadmt=30 gives MabMth=300 and MabMtd=700.
        dtm = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth" & ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim ma1, md1 As Double
        ma1 = 0
        md1 = 0

        dtm = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth" & ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtm.Rows.Count > 0 Then
            ' Only the MabMt split is used. Its percentage share goes to ma1 and its remainder to
            ' md1, and both stay 0 when nothing matches.
            ma1 = Val(dtm.Rows(0).Item("MabMth").ToString)
            md1 = Val(dtm.Rows(0).Item("MabMtd").ToString)
        End If

        If dt.Rows.Count > 0 Then
            ' TextBoxX7 is the code_k=1 expenditure total plus the percentage share from
            ' budje_masaref.
            TextBoxX7.Text = Val(dt.Rows(0)(0).ToString) + ma1
        Else
            TextBoxX7.Text = ma1
        End If
        '-------------------------------------------------------

        dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)

        Else
            TextBoxX6.Text = ""
        End If
        'jam hazine jari
        dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k<>1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt.Rows(0)(0).ToString) + md1

        Else
            TextBoxX10.Text = md1
        End If
        'end jam hazine jari


        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        ' The derived boxes read earlier boxes, so order matters: X9 (X3-X6) must exist before X8,
        ' and X1 (X7+X10) before X2. Commas are stripped because Val stops at the first comma.
        ' Example: X3=10000, X6=6000, X7=4000, X10=3000 give X9=4000, X5=2000, X8=1000, X1=7000,
        ' X2=3000.
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))
        ' When no current row exists, CurrentRow is Nothing, and the exception is swallowed so the
        ' totals above still show.
        Try
            If sabt_form = True Then

                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True


            Else

                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True

                ' In edit mode, columns 0 to 3 are always locked. The count in cell 4 stays
                ' editable only when cell 8 (code_m) equals 1.
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True

                End If

            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes this user's lock row for this form, year and organisation, but only when flag is
    ''' False, meaning Shown inserted that row. A form opened read-only leaves other users' locks
    ''' alone.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Sets the form to its editable defaults, then switches to read-only when budje_date is
    ''' finalized or another user holds the lock. It must run before set_jammablag, which reads
    ''' sabt_form and the grid.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3 Then

        End If
        LabelX28.Text = modPublic.ArgaBe
        Dim dt As New DataTable
        ComboBoxEx1.SelectedIndex = 0
        sabt_form = True
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        dt = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The first four characters of sal_mali.shoro become the year shown in the amount
            ' headers. A value starting "1402" gives sal=1402.
            sal = Val(Mid(dt.Rows(0)(0).ToString, 1, 4))
        End If
        DataGridView1.Columns(3).HeaderText = sal.ToString
        DataGridView1.Columns(5).HeaderText = sal.ToString

        dt = objDbfunctions.FunQry("select  date_motamem,sabt_hazinejari_motamem from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX20.Text = Trim(dt.Rows(0)(0).ToString)
            ' This is late-bound and compared as Boolean, so a NULL in sabt_hazinejari_motamem
            ' would throw rather than count as false.
            If dt.Rows(0)(1) = True Then
                sabt_form = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False
            End If
        Else
            ' With no budje_date row for this budget, one is created with the current date and
            ' sabt_hazinejari_motamem=0, so later lookups find it. This insert uses parameters,
            ' unlike the string-built queries elsewhere.
            TextBoxX20.Text = set_data.date_roze
            Dim sqlcom As New SqlClient.SqlCommand
            sqlcom.Connection = ClsFunction.setcon()

            sqlcom.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem, sabt_hazinejari_motamem)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem, @sabt_hazinejari_motamem)"
            sqlcom.CommandType = CommandType.Text
            sqlcom.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            sqlcom.Parameters.AddWithValue("@code_a", set_data.code_a)
            sqlcom.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            sqlcom.Parameters.AddWithValue("@code_b", set_data.code_b)
            sqlcom.Parameters.AddWithValue("@code_da", set_data.code_da)
            sqlcom.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            sqlcom.Parameters.AddWithValue("@date_motamem", Trim(TextBoxX20.Text))
            sqlcom.Parameters.AddWithValue("@sabt_hazinejari_motamem", 0)
            sqlcom.ExecuteNonQuery()

        End If


        Dim myDataGridViewCellStyle As New _
DataGridViewCellStyle()

        myDataGridViewCellStyle.BackColor = Color.WhiteSmoke

        DataGridView1.AlternatingRowsDefaultCellStyle = myDataGridViewCellStyle
        If Trim(TextBoxX20.Text) = "" Then
            TextBoxX20.Text = set_data.date_roze
        End If


        ' flag=False means this instance owns the lock, and FormClosing will delete it. The branch
        ' below sets it True whenever the form opens read-only.
        flag = False
        Dim dt10 As New DataTable
        ' Any row here means the budget has flag_sabt_motamem='1', and that alone forces read-only
        ' mode.
        dt10 = objDbfunctions.FunQry("select flag_hazinejari_motamem from budje_date  where ( flag_sabt_motamem='1') and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        ' Looks only for lock rows from other users (CodeKarbar <> current user), so a stale row
        ' left by the same user does not block them.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Or dt10.Rows.Count > 0 Then
            sabt_form = True
            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
        Else
            ' Claims the lock with code '0', matching the filters used by the lookup above and the
            ' delete in FormClosing.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        End If
        ' Totals are computed after the lock decision so that sabt_form is final when
        ' set_jammablag applies the row read-only rules.
        set_jammablag()

    End Sub

End Class
