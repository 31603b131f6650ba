' Code behind a Windows form for the approved current-expense budget of one organisation unit and
' fiscal year. Every query is keyed on the shared fields code_a, code_sh, code_b, code_da, code_dy
' and id_salmali. On Shown the form reads the fiscal year and the approval record, creating that
' record if it is missing, and then chooses between edit and view-only mode from the approval
' flag, a form-lock table and other users' locks. It ends by computing the summary totals.
' FormClosing removes the lock row that Shown inserted, and the flag field records whether that
' insert happened.
Option Compare Text

Partial Public Class Form_Budget_Mosavab_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the detail rows for the current unit and year into DataGridView1, adds one totals row,
    ''' and sets the grid's layout, highlighting and initial focus.
    ''' </summary>
    Private Sub dg_show()


        Dim where1 As String = ""
        Dim DtS As New DataTable
        ' Detail rows carry noe '1' so that the ordering at the end can place them before the
        ' totals row, which carries '2'.
        Dim s As String = "select code_h,name_t2,tadad_pishnadi,mab_pishnadi,tadad_mosavab,mab_mosavab,code_g,code_k,code_m,code_t, code_t2,'1' as noe "


        ' Each correlated subquery looks up the account-level name for the row's codes in the
        ' matching hierarchy table; top(1) keeps a single value if the codes match several rows.
        s += ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k )  as name1  "
        s += " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g   and  budje_pishnahadi_hazinejari_show.code_k=code_k    and  budje_pishnahadi_hazinejari_show.code_m=code_m     )  as name2  "
        s += " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k  and  budje_pishnahadi_hazinejari_show.code_m=code_m    and  budje_pishnahadi_hazinejari_show.code_t=code_t   )  as name3  "


        ' s1, s2 and where1 are appended straight after the salmali condition, so each must be
        ' empty or begin with its own connective such as " and"; where1 is always empty here.
        s += " from budje_pishnahadi_hazinejari_show where code_a='" & code_a & "'  and code_sh='" & code_sh &
"' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & where1 & "  "
        ' An aggregate without GROUP BY returns exactly one row even when no detail row matches,
        ' so the grid always gets a totals row; its 15 literals line up column by column with the
        ' detail select.
        s += " union select '','جمع' as a,'0',sum(mab_pishnadi),'0',sum(mab_mosavab),'0','0','0','0', '0','2' as noe,'','','' from budje_pishnahadi_hazinejari_show where code_a='" & code_a & "'  and code_sh='" & code_sh &
"' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & where1 & "  order by noe,code_h"
        DtS = objDbfunctions.FunQry(s, ClsFunction.DataType.DataTable)

        DataGridView1.DataSource = Nothing
        ' Turning off auto-generation keeps the designer's columns, which are then bound by index;
        ' index 11 gets no DataPropertyName here.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = DtS
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "tadad_pishnadi"
        DataGridView1.Columns(3).DataPropertyName = "mab_pishnadi"
        DataGridView1.Columns(4).DataPropertyName = "tadad_mosavab"
        DataGridView1.Columns(5).DataPropertyName = "mab_mosavab"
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

        ' After "order by noe,code_h" the totals row is last, so this tints that row.
        If DtS.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If


        ' Any exception raised while setting the selection or focus is swallowed, so the grid
        ' keeps whatever state it had reached.
        Try
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' Puts the cursor on column 4 (tadad_mosavab) of the first row, ready for editing.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)


            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Fills the summary text boxes from revenue, approved current-expense and budje_masaref sums,
    ''' then sets which cells of the grid's current row can be edited.
    ''' </summary>
    Private Sub set_jammablag()


        ' These deletes filter only on code_g=0 and are not limited to the current unit or year.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)

        Dim s As String
        s = ""
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" & code_a & "'  and code_sh='" & code_sh &
                                   "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        ' When no row matches, the sum is NULL, ToString gives "", and Val turns that into 0. The
        ' Else branch runs only if no row comes back at all.
        If dt.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If


        dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k=1 and code_a='" & code_a & "'  and code_sh='" & code_sh &
"' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        Dim dtm As New DataTable
        Dim mab_maliat, mab_bartar As Double
        mab_maliat = 0
        mab_bartar = 0
        ' Rows with Id 4, 5 or 6, or Id -2, are each split by their darsadmd percentage: the share
        ' goes into MabMsh and the remainder into MabMsd. Of the returned columns, only these two
        ' are read.
        dtm = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth, " &
                " round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd   " &
                " from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & id_salmali &
                "' and   code_a='" & code_a & "'  and code_sh='" & code_sh &
                "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtm.Rows.Count > 0 Then
            mab_maliat = Val(dtm.Rows(0).Item("MabMsh").ToString)
            mab_bartar = Val(dtm.Rows(0).Item("MabMsd").ToString)
        End If

        If dt.Rows.Count > 0 Then
            ' Approved amounts with code_k=1 plus the MabMsh share from budje_masaref.
            TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString) + mab_maliat
        Else
            TextBoxX7.Text = mab_maliat
        End If

        ' Revenue times its sahm_jari_m percentage, rounded. For example, 1000 at 60 gives 600.
        dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a='" & code_a & "'  and code_sh='" & code_sh &
                                   "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If


        dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k<>1 and code_a='" & code_a & "'  and code_sh='" & code_sh &
"' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Approved amounts with code_k other than 1 plus the MabMsd remainder.
            TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString) + mab_bartar
        Else
            TextBoxX10.Text = mab_bartar
        End If

        ' Commas are stripped before Val so that thousand separators do not cut the number short.
        ' Example: X3=1000, X6=600, X7=250, X10=300 gives X9=400, X5=350, X8=100, X1=550 and
        ' X2=450.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        'با استثناء مالیات و عوارض
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        'جم میزان هزینه سال
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        'میزان هزینه مجاز در سال
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))


        Try
            ' In view-only mode the whole current row is locked. Otherwise columns 0–3 stay
            ' locked, and column 4 also stays locked unless the row's code_m (column 8) equals 1.
            If sabt_form = True Then
                Me.DataGridView1.CurrentRow.ReadOnly = True
                Me.DataGridView1.CurrentCell.ReadOnly = True
            Else
                Me.DataGridView1.CurrentRow.ReadOnly = False
                Me.DataGridView1.CurrentCell.ReadOnly = False

                Me.DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                Me.DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                Me.DataGridView1.CurrentRow.Cells(3).ReadOnly = True

                ' If the grid has no current row, these lines throw, and the Catch below makes the
                ' method end silently.
                If Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then
                    Me.DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                End If

            End If

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Deletes only this user's lock row for this form, unit and year. When flag is True, Shown
    ''' never inserted a row, so there is nothing to delete.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where " & "FrmName='" & Me.Name.Trim & "'   and " &
                                      "CodeKarbar =" & code & "  and " &
                                      "code ='0' and salmali=" & Val(id_salmali) & " and " &
                                      "code_a='" & code_a & "'  and code_sh='" & code_sh &
"' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Runs once on display. It sets the default toolbar state, prepares the approval record,
    ''' decides edit or view-only mode, and computes the totals.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        LabelX28.Text = ArgaBe


        Dim dt_s As New DataTable

        ' Defaults to the editable toolbar. The approval-flag and lock checks below may switch the
        ' form to view-only mode.
        ComboBoxEx1.SelectedIndex = 0
        sabt_form = True
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False

        ToolStripButton5.Enabled = True

        dt_s = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh &
    "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

        If dt_s.Rows.Count > 0 Then
            ' The numeric value of the first four characters of the fiscal year's shoro field
            ' becomes the header text of columns 3 and 5.
            sal = Val(Mid(dt_s.Rows(0).Item(0).ToString, 1, 4))
        End If

        DataGridView1.Columns(3).HeaderText = sal.ToString
        DataGridView1.Columns(5).HeaderText = sal.ToString


        dt_s = objDbfunctions.FunQry("select  date_mosavab,sabt_hazinejari_mosavab from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh &
"' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt_s.Rows.Count > 0 Then


            TextBoxX20.Text = Trim(dt_s.Rows(0).Item(0).ToString)


            ' A True sabt_hazinejari_mosavab means the approved expenses are already registered,
            ' so saving is disabled and printing is enabled.
            If dt_s.Rows(0).Item(1) = True Then

                sabt_form = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False

                ToolStripButton5.Enabled = False

            End If

        Else

            ' With no approval record for this unit and year, one is inserted with the current
            ' date and the registered flag set to 0, so the next opening finds it.
            TextBoxX20.Text = set_data.date_roze

            Dim comm As New SqlClient.SqlCommand
            comm.Connection = ClsFunction.setcon()
            comm.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_mosavab, sabt_hazinejari_mosavab)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_mosavab, @sabt_hazinejari_mosavab)"

            comm.CommandType = CommandType.Text

            comm.Parameters.AddWithValue("@salmali", Val(id_salmali))
            comm.Parameters.AddWithValue("@code_a", code_a)
            comm.Parameters.AddWithValue("@code_sh", code_sh)
            comm.Parameters.AddWithValue("@code_b", code_b)
            comm.Parameters.AddWithValue("@code_da", code_da)
            comm.Parameters.AddWithValue("@code_dy", code_dy)
            comm.Parameters.AddWithValue("@date_mosavab", Trim(TextBoxX20.Text))
            comm.Parameters.AddWithValue("@sabt_hazinejari_mosavab", 0)


            comm.ExecuteNonQuery()

        End If


        ' Covers a record that exists but holds an empty date.
        If Trim(TextBoxX20.Text) = "" Then
            TextBoxX20.Text = set_data.date_roze
        End If

        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle


        ' Locking step: the approval record's flag_sabt_mosavab and any other user's FrmFlagShow
        ' row for this form, unit and year each make the form view-only.
        flag = False
        Dim dt_flag As New DataTable
        dt_flag = objDbfunctions.FunQry("select flag_hazinejari_mosavab from budje_date  where ( flag_sabt_mosavab='1') and  code_a='" & code_a & "'  and code_sh='" & code_sh &
                       "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        dt_s = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where " & "FrmName='" & Me.Name.Trim & "'  and " &
                                  "CodeKarbar <>" & code & " and " &
                                  "code ='0' and salmali=" & Val(id_salmali) & " and " &
                                  "code_a='" & code_a & "'  and code_sh='" & code_sh &
                   "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " &
                   " ", ClsFunction.DataType.DataTable)

        ' Only when neither check finds a row does the current user claim the form by inserting a
        ' FrmFlag row.
        If Not (dt_s.Rows.Count > 0 Or dt_flag.Rows.Count > 0) Then
            objDbfunctions.FunQry_sys(" insert into FrmFlag " &
         "(  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" &
         "values('" & set_data.code & "','" & Me.Name.Trim & "','0'" &
         ",'" & id_salmali & "'" &
         ",'" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)


        Else
            sabt_form = True
            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False

            ' Marks that no lock row was inserted, so FormClosing does not try to remove one.
            flag = True

            ToolStripButton5.Enabled = False

        End If


        ' Runs last, so the totals and the read-only rules see the final sabt_form value.
        set_jammablag()


    End Sub

End Class
