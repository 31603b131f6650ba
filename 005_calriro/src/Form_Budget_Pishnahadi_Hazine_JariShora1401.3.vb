' Builds the current-expenditure part of a proposed budget for one organisational unit (code_a,
' code_sh, code_b, code_da, code_dy) and one fiscal year. When the form is shown, it works out the
' current year, finds the fiscal-year codes for the two years before it, and makes sure a
' budje_date row exists. It then either locks the form or records its own FrmFlag entry, and fills
' the totals boxes. mohasebe fills empty grid figures from earlier years' records and passes each
' row to sabt2. set_jammablag recomputes the summary boxes, and closing the form removes the
' FrmFlag entry only when the form was not opened locked.
Option Compare Text

Imports Fensaro.set_data
Imports Fensaro.modPublic
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class Form_Budget_Pishnahadi_Hazine_JariShora1401
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills gaps in the grid. Column 3 takes the net ledger figure from two years back and column
    ''' 5 takes mab_motamem from the previous year's proposal. Both are matched on the row's codes
    ''' held in cells 8 to 12.
    ''' </summary>
    Sub mohasebe()
        If DataGridView1.Rows.Count > 0 Then
            ' These locals shadow the form's sal field, so the year arithmetic below writes Me.sal
            ' explicitly. Local sal ends up holding a sal_mali code, not a year.
            Dim br As New DataTable, mab As Integer, sal As Integer
            mab = 0
            sal = 0
            ' Looks up the fiscal-year code whose start is the first day of the previous year. If
            ' none is found, mab stays 0 and the later query filters on salmali=0, so column 5
            ' gets nothing from it.
            br = objDbfunctions.FunQry(" select code from sal_mali where shoro='" & Me.sal - 1 & "/01/01' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            If br.Rows.Count > 0 Then
                mab = Val(br.Rows(0).Item(0).ToString)

            End If
            ' Same lookup for two years back. The result feeds the ledger query for column 3.
            br = objDbfunctions.FunQry(" select code from sal_mali where shoro='" & Me.sal - 2 & "/01/01' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            If br.Rows.Count > 0 Then
                sal = Val(br.Rows(0).Item(0).ToString)

            End If

            For a = 0 To DataGridView1.Rows.Count - 1
                ' Only a zero or blank cell is filled, so a figure already typed or saved is never
                ' overwritten by this pass.
                If Val(DataGridView1.Rows(a).Cells(3).Value.ToString) = 0 Then
                    ' Debit minus credit from sanad, leaving out noe values 1 and 2. When no rows
                    ' match, the sum is NULL, its ToString is empty, and Val yields 0.
                    br = objDbfunctions.FunQry("select sum(mab_bad)-sum (mab_bas) from sanad where noe<>'2' and noe<>'1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & sal & " and code_g=" & Val(DataGridView1.Rows(a).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(a).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(a).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(a).Cells(11).Value.ToString) & "  and code_t2=" & Val(DataGridView1.Rows(a).Cells(12).Value.ToString) & " ", DataType.DataTable)
                    If br.Rows.Count > 0 Then
                        ' Converts to thousands. For example, 2,345,600 becomes 2345.6, and
                        ' Math.Round gives 2346.
                        DataGridView1.Rows(a).Cells(3).Value = Math.Round(Val(br.Rows(0).Item(0).ToString) / 1000)
                    End If
                End If
                If Val(DataGridView1.Rows(a).Cells(5).Value.ToString) = 0 Then
                    br = objDbfunctions.FunQry("select mab_motamem from budje_pishnahadi_hazinejari where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & mab & " and code_g=" & Val(DataGridView1.Rows(a).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(a).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(a).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(a).Cells(11).Value.ToString) & "  and code_t2=" & Val(DataGridView1.Rows(a).Cells(12).Value.ToString) & " ", DataType.DataTable)
                    If br.Rows.Count > 0 Then
                        DataGridView1.Rows(a).Cells(5).Value = Math.Round(Val(br.Rows(0).Item(0).ToString) / 1000)
                    End If
                End If
                ' Called for every row, whether or not a cell was changed above.
                sabt2(a)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Removes rows whose code_g is 0 from three budget tables, then fills the summary boxes from
    ''' sums and derives the remaining boxes from those. The deletes run first so such rows never
    ''' reach the sums.
    ''' </summary>
    Private Sub set_jammablag()
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", DataType.DataTable)

        Dim br As New DataTable, s As String = ""
        ' SelectedIndex 0 limits the first sum to code_k 1; any other index limits it to code_k 2.
        If ComboBoxEx1.SelectedIndex = 0 Then
            s = " code_k='1' and  "
        Else
            s = " code_k='2' and  "
        End If

        ' The s1, s2 and Me.s form fields are appended to the filter after s, so they must each be
        ' either empty or begin with a complete " and ..." clause.
        br = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_g>0 and  " & s & "  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & Me.s & "  ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            TextBoxX4.Text = Val(br.Rows(0).Item(0).ToString)

        Else
            TextBoxX4.Text = ""
        End If

        br = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            TextBoxX3.Text = Val(br.Rows(0).Item(0).ToString)

        Else
            TextBoxX3.Text = ""
        End If
        ' Unlike TextBoxX4, this sum has no code_g or code_k filter, so it covers every
        ' expenditure row of the unit and year.
        br = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            TextBoxX7.Text = Val(br.Rows(0).Item(0).ToString)

        Else
            TextBoxX7.Text = ""
        End If
        ' sahm_jari acts as a percentage of each income line. For example, mab_boje_p 5000 with
        ' sahm_jari 60 gives 300000, and dividing by 100 gives 3000.
        br = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            TextBoxX6.Text = Val(br.Rows(0).Item(0).ToString)

        Else
            TextBoxX6.Text = ""
        End If

        br = objDbfunctions.FunQry("select sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            TextBoxX10.Text = Val(br.Rows(0).Item(0).ToString)
        Else
            TextBoxX10.Text = ""
        End If
        ' Commas are stripped because Val stops at the first comma: Val("1,234") is 1 while
        ' Val("1234") is 1234.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        ' With TextBoxX6 at 3000 and TextBoxX7 at 2500, TextBoxX5 becomes 500.
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        ' Relies on TextBoxX9 having been set on the line before, so the order of these lines
        ' matters.
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))

        ' TextBoxX1 must be filled before TextBoxX2 is derived from it.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))

        ' For example, TextBoxX3 at 8000 with TextBoxX1 at 3500 gives 4500.
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        ' Any exception here, such as there being no current row in an empty grid, is swallowed,
        ' so the totals above still show.
        Try
            If sabt_form = True Then
                ' When sabt_form is set, the whole current row is locked.
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False

                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                ' Cells 4, 2 and 6 stay editable only on rows whose column 10 value is 1. Cells 0
                ' and 1 are always locked when the form is editable.
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 1 Then

                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(6).ReadOnly = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' flag is False only when Shown inserted this user's FrmFlag row, so only that case has a
        ' row to remove.
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        End If


    End Sub
    ''' <summary>
    ''' The order matters: the year, the previous-year lookups, the budje_date state, then the lock
    ''' checks. set_jammablag runs last so it sees the final sabt_form and combo selection.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LabelX13.Text = modPublic.ArgaBe
        Dim br As New DataTable
        br = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(set_data.id_salmali) & " ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            ' The year is taken from the leading four characters of the current fiscal year's
            ' shoro. If no row is found, sal keeps its prior value.
            sal = Val(Mid(br.Rows(0).Item(0).ToString, 1, 4))


        End If
        sal_gagl = False
        sal_magabl = False
        code_sal_gabl = 0
        code_sal_magabl = 0
        ' Sorting by code descending makes the highest code win when several fiscal years start in
        ' the previous year.
        br = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & sal - 1 & "'  and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            sal_gagl = True
            code_sal_gabl = Val(br.Rows(0).Item(1).ToString)


        End If

        br = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & sal - 2 & "'  and code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY code DESC ", DataType.DataTable)
        If br.Rows.Count > 0 Then
            sal_magabl = True
            code_sal_magabl = Val(br.Rows(0).Item(1).ToString)


        End If
        ' The three column headers show the years sal - 2, sal - 1 and sal.
        DataGridView11.Columns(1).HeaderText = "عملکرد قطعی سال " & sal - 2
        DataGridView11.Columns(2).HeaderText = "عملکرد قطعی سال " & sal - 1
        DataGridView11.Columns(3).HeaderText = "پیشنهادی " & sal

        ' Setting index 0 here makes set_jammablag's first sum use code_k 1.
        ComboBoxEx1.SelectedIndex = 0
        ' Defaults to the editable state. The checks below can only switch it to locked, never
        ' back.
        sabt_form = False '----------- نبت اولیه در جدول پیشنهادی-----------------
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False

        ToolStripButton5.Enabled = True

        br = objDbfunctions.FunQry("select  date_pishnahadi,sabt_hazinejari_pishnahadi from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", DataType.DataTable)
        If br.Rows.Count > 0 Then
            TextBoxX20.Text = Trim(br.Rows(0).Item(0).ToString)
            ' A stored true sabt_hazinejari_pishnahadi means the proposal was already registered,
            ' so saving is disabled and printing is enabled.
            If br.Rows(0).Item(1) = True Then
                sabt_form = True '----------- نبت اولیه در جدول پیشنهادی-----------------
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False

                ToolStripButton5.Enabled = False
            End If

        Else

            ' The first time for this unit and year, a budje_date row is created with today's date
            ' and the registered flag set to 0. Later openings then take the first branch.
            TextBoxX20.Text = set_data.date_roze

            Dim Cmd_budget As New SqlClient.SqlCommand
            Cmd_budget.Connection = set_data.con
            Cmd_budget.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_pishnahadi, sabt_hazinejari_pishnahadi)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_pishnahadi, @sabt_hazinejari_pishnahadi)"
            Cmd_budget.CommandType = CommandType.Text
            Cmd_budget.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            Cmd_budget.Parameters.AddWithValue("@code_a", code_a)
            Cmd_budget.Parameters.AddWithValue("@code_sh", code_sh)
            Cmd_budget.Parameters.AddWithValue("@code_b", code_b)
            Cmd_budget.Parameters.AddWithValue("@code_da", code_da)
            Cmd_budget.Parameters.AddWithValue("@code_dy", code_dy)
            Cmd_budget.Parameters.AddWithValue("@date_pishnahadi", Trim(TextBoxX20.Text))
            Cmd_budget.Parameters.AddWithValue("@sabt_hazinejari_pishnahadi", 0)

            Cmd_budget.ExecuteNonQuery()
        End If

        ' Covers an existing budje_date row whose stored date is blank.
        If TextBoxX20.Text.Trim = "" Then TextBoxX20.Text = set_data.date_roze

        Dim TotalRowStyle As New DataGridViewCellStyle
        TotalRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = TotalRowStyle
        flag = False
        Dim br_sabt_flag As New DataTable
        ' Any budje_date row with flag_sabt 1 for this unit and year is enough to lock the form
        ' below.
        br_sabt_flag = objDbfunctions.FunQry("select flag_hazinejari from budje_date  where ( flag_sabt='1') and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", DataType.DataTable)

        ' Looks for another user's marker for this form, unit and year with code 0.
        br = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        ' Either condition locks the form. flag = True then stops FormClosing from deleting a
        ' marker this user never wrote.
        If br.Rows.Count > 0 Or br_sabt_flag.Rows.Count > 0 Then
            sabt_form = True '----------- نبت اولیه در جدول پیشنهادی-----------------
            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
            ToolStripButton5.Enabled = False
        Else

            ' Records this user's marker, which FormClosing deletes when flag is still False.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)
        End If
        set_jammablag()
    End Sub


End Class
