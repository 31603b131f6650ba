' Loads the approved revenue budget lines for the selected scope into a grid, with a total row,
' and computes balance figures from several budget tables into text boxes. Every query is filtered
' by the same set_data codes and fiscal-year id; dg_show and set_jammablag also append s1 and s2
' to some queries. sabt_form decides whether the grid's current row can be edited. Option Compare
' Text makes = and Like string comparisons in this file ignore case.
Option Compare Text

Partial Public Class Form_Budget_Mosavab_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one SQL statement that returns the detail rows and a total row, binds it to the
    ''' grid's designer columns by position, and then sets layout and the editable state of the
    ''' first row.
    ''' </summary>
    Private Sub dg_show()
        Dim dt As New DataTable
        ' Detail rows carry noe '1' so that the ordering at the end places them before the total
        ' row, which carries '2'.
        Dim sql As String = " select code_h_t2,name_t2,mab_boje_p ,sahm_jari,mab_boje_m, sahm_jari_m,code_g,code_k,code_m,code_t, code_t2,'1' as noe "
        ' Each correlated subquery takes the first matching account name at a deeper level: name1
        ' matches through code_k, name2 through code_m, and name3 through code_t. top(1) keeps the
        ' result scalar even when duplicate account rows exist.
        sql = sql & ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy   and  budje_pishnahadi_daramad_show.code_da=code_da   and  budje_pishnahadi_daramad_show.code_g=code_g     and  budje_pishnahadi_daramad_show.code_k=code_k )  as name1  "
        sql = sql & " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy   and  budje_pishnahadi_daramad_show.code_da=code_da   and  budje_pishnahadi_daramad_show.code_g=code_g   and  budje_pishnahadi_daramad_show.code_k=code_k    and  budje_pishnahadi_daramad_show.code_m=code_m     )  as name2  "
        sql = sql & " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy   and  budje_pishnahadi_daramad_show.code_da=code_da   and  budje_pishnahadi_daramad_show.code_g=code_g     and  budje_pishnahadi_daramad_show.code_k=code_k  and  budje_pishnahadi_daramad_show.code_m=code_m    and  budje_pishnahadi_daramad_show.code_t=code_t   )  as name3  "
        ' s1 and s2 are concatenated directly into the WHERE clause, so each must be empty or a
        ' fragment that starts with its own " and ...".
        sql = sql & " from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " and code_g='" & CodeGDaramad & "' "
        ' The total row must have the same 15 columns in the same order as the detail select.
        ' Because an aggregate without GROUP BY always yields one row, the result holds at least
        ' this row even when nothing matches. UNION (not UNION ALL) also merges identical detail
        ' rows into one.
        sql = sql & " union select '','جمع',sum(mab_boje_p) ,'0',sum(mab_boje_m), '0','0','0','0','0', '0','2' as noe,'','',''  from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " and code_g='" & CodeGDaramad & "'  "
        ' Sorting by noe first keeps the total row last. For example, three detail rows occupy
        ' grid rows 0–2 and the total is row 3, which the highlighting below relies on.
        sql = sql & " order by noe,code_h_t2 "

        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing

        ' With auto-generation off, the columns made in the designer are reused. The mapping below
        ' is by index and needs at least 14 columns in this order.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_h_t2"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "mab_boje_p"
        DataGridView1.Columns(3).DataPropertyName = "sahm_jari"
        DataGridView1.Columns(4).DataPropertyName = "mab_boje_m"
        DataGridView1.Columns(5).DataPropertyName = "sahm_jari_m"
        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"
        DataGridView1.Columns(11).DataPropertyName = "name3"
        DataGridView1.Columns(12).DataPropertyName = "name2"
        DataGridView1.Columns(13).DataPropertyName = "name1"

        ' Style errors, such as a missing column index, are swallowed so the grid still shows.
        Try
            DataGridView1.Columns(0).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DataGridView1.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridView1.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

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

        Catch ex As Exception

        End Try
        ' When NoeMali is 5, the two share columns (3 and 5) are hidden and their width goes to
        ' the amount columns 2 and 4.
        If set_narmafzar.NoeMali = 5 Then
            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(2).Width = 155
            DataGridView1.Columns(5).Visible = False
            DataGridView1.Columns(4).Width = 155
        Else
            DataGridView1.Columns(4).Width = 125
        End If
        ' The last grid row is the noe '2' total row, so this colours the total.
        If dt.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            ' When jostajo is True, the selection colour is white and no cell is focused.
            ' Otherwise, focus moves to column 4 (mab_boje_m) of the first row.
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue

                Me.ActiveControl = DataGridView1

                ' If the grid has no rows this throws, and the surrounding Catch ignores it.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)

                ' When sabt_form is True, the first row is locked. Otherwise it is unlocked except
                ' for columns 0–3, so only column 4 onward can be edited. Only this one row is
                ' changed.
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
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' When flag is False, the FrmFlag record for this form name, user code, fiscal year and codes
    ''' is removed through FunQry_sys when the form closes.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, F4 calls sabt, F7 calls delete and F8 calls edite. Each key is
    ''' tested separately.
    ''' </summary>
    Private Sub Form_Budget_mosavab_Daramad_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F4 Then 'save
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
    ''' SetCodeBodje runs before anything else on load. With NoeMali 5 the side panel is hidden, and
    ''' the form is fixed at 836×649 by setting the minimum, maximum and current size to the same
    ''' value. With NoeMali 3 the title also includes name_dy.
    ''' </summary>
    Private Sub Form_Budget_mosavab_Daramad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        set_data.SetCodeBodje()
        If set_narmafzar.NoeMali = 5 Then

            GroupPanel1.Visible = False
            Me.MinimumSize = New System.Drawing.Size(836, 649)
            Me.MaximumSize = New System.Drawing.Size(836, 649)
            Me.Size = New System.Drawing.Size(836, 649)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        End If
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "مصوب کردن بودجه پیشنهادی_درآمدها و منابع تامین اعتبار - دهیاری " & name_dy & "_سال " & set_data.salmali
        Else
            Me.Text = "مصوب کردن بودجه پیشنهادی_درآمدها و منابع تامین اعتبار - سال" & set_data.salmali

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the summary text boxes from the budget tables and then reapplies the grid's
    ''' read-only rules. The text box values depend on each other, so the order of the steps below
    ''' matters.
    ''' </summary>
    Public Sub set_jammablag()
        ' These deletes have no year or code filter, so they remove code_g=0 rows from all scopes
        ' in the three tables.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)

        Dim dt As New DataTable

        ' TextBoxX4 totals mab_boje_m only for rows passing s1 and s2, while TextBoxX3 below
        ' totals the whole scope. An empty match sums to NULL, whose text is empty, and Val turns
        ' that into 0. The Else branch cannot run, because the aggregate always returns one row.
        dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX4.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX4.Text = ""
        End If

        dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If

        ' From fiscal year 1399 when NoeMali is 1, or from 1402 when NoeMali is 3, the TextBoxX7
        ' source is limited to code_k=1. Otherwise it uses all budje_pishnahadi_hazinejari rows.
        If (set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where code_k=1 and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        End If

        Dim dt_asl As New DataTable
        Dim Masraf_h, Masraf_d As Double
        Masraf_h = 0
        Masraf_d = 0
        ' For budje_masaref rows with Id 4, 5, 6 or -2, each amount is split by its percentage
        ' into an h part and a d part, each rounded. For example, MabMs 1000 with darsadmd 30
        ' gives MabMsh 300 and MabMsd 700. Only the MabMs split is read below.
        dt_asl = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth, " &
          " round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " &
          "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_asl.Rows.Count > 0 Then
            Masraf_h = Val(dt_asl.Rows(0)("MabMsh").ToString)
            Masraf_d = Val(dt_asl.Rows(0)("MabMsd").ToString)
        End If

        ' TextBoxX7 is the approved hazinejari sum plus the h share of budje_masaref.
        If dt.Rows.Count > 0 Then
            TextBoxX7.Text = Val(dt.Rows(0)(0).ToString) + Masraf_h
        Else
            TextBoxX7.Text = Masraf_h
        End If


        ' TextBoxX6 takes each revenue line's sahm_jari_m percent of mab_boje_m. For example, 2000
        ' at 40 gives 800.
        dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If

        ' This uses the same year and NoeMali test as above. When it holds, TextBoxX10 comes from
        ' the code_k<>1 hazinejari rows. Otherwise it comes from ms_etabar_pishnahadi in
        ' budje_pishnahadi_hazineomrani_manabetamin.
        If (set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where code_k<>1 and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("select sum(ms_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        End If

        ' TextBoxX10 adds the d share of budje_masaref.
        If dt.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt.Rows(0)(0).ToString) + Masraf_d
        Else
            TextBoxX10.Text = Masraf_d
        End If

        ' Commas are stripped because Val stops at the first comma, so Val("1,500") would be 1.
        ' Worked example: X3=10000 and X6=4000 give X9=6000. With X7=3500, X5=500. With X10=5000,
        ' X8=1000, X1=8500 and X2=1500. X9 must be set before X8, and X1 before X2.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))

        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        ' This reapplies the same sabt_form locking as dg_show to whichever row is current. If
        ' there is no current row, the exception is ignored.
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
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
