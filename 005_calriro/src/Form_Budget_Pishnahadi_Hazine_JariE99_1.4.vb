' Option Compare Text makes string comparisons in this file case-insensitive. The form loads the
' budget record for one organisation code set (code_a, code_sh, code_b, code_da, code_dy) and one
' fiscal year. It decides whether editing is allowed and then shows summary totals drawn from the
' proposal tables. The Shown handler must run first: it creates or reads the budje_date row, takes
' or respects a per-user form lock, works out the current year and the two previous years, and
' then calls set_jammablag. FormClosing commits grid edits, totals the three year columns and
' releases the lock only if this instance took it.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

Partial Public Class Form_Budget_Pishnahadi_Hazine_JariE99_1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Recomputes every summary textbox from the database and then sets which cells of the current
    ''' grid row can be edited.
    ''' </summary>
    Private Sub set_jammablag()

        ' Rows with code_g 0 are deleted first, so the queries below that lack a code_g>0 filter
        ' still count only rows that have a group code.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        Dim dt As New DataTable
        Dim s As String = ""
        ' Index 0 selects code_k '1' and any other index selects '2'. The fragment ends in "and",
        ' so it relies on the condition that follows it in the SQL text.
        If ComboBoxEx1.SelectedIndex = 0 Then
            s = " code_k='1' and  "
        Else
            s = " code_k='2' and  "
        End If
        ' s1, s2 and Me.s are concatenated after the salmali condition, so each must be empty or
        ' begin with " and ".
        dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_g>0 and  " & s & "  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & Me.s & "  ", ClsFunction.DataType.DataTable)
        ' A SUM with no GROUP BY returns one row even when nothing matches. That sum is NULL, its
        ' text is empty and Val turns it into 0, so the Else branch clears the box only when no
        ' row comes back.
        If dt.Rows.Count > 0 Then
            TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX4.Text = ""
        End If

        dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If

        ' Unlike the first query, this total has no code_k filter, so it covers both code_k kinds.
        dt = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX7.Text = ""
        End If

        ' sahm_jari acts as a percentage of each revenue amount. For example, 1,000,000 at 40
        ' contributes 400,000, and the result is rounded to whole units.
        dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If

        dt = objDbfunctions.FunQry("select sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            TextBoxX10.Text = ""
        End If
        ' Commas are stripped because Val stops reading at the first comma, so "1,200" would give
        ' 1. Example: X3=1000, X6=400, X7=350, X10=500 gives X9=600, X5=50, X8=100, X1=850 and
        ' X2=150. X9 must be set before X8, and X1 before X2, because each later line reads the
        ' earlier result.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))
        ' Any exception is ignored, for instance when the grid has no current row, so the totals
        ' above still stay on screen.
        Try
            If sabt_form = True Then
                ' When the form is saved or locked (sabt_form), the whole current row becomes
                ' read-only.
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False
                ' Cells 0 and 1 are always locked while editing.
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                ' Cells 2, 4 and 6 stay editable only when column 10 of the row holds 1.
                If Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(6).ReadOnly = True
                End If
                If sal_gagl Then

                End If

                If sal_magabl Then

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' EndEdit commits a cell still being typed into before the totals are read. Errors from it are
    ''' ignored so closing continues.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            TextBoxX12.Clear()
            TextBoxX11.Clear()
            ' Columns 6, 8 and 10 hold the amounts for years sal-2, sal-1 and sal, as their
            ' headers are set in Shown. A cell with no value makes ToString throw, and the catch
            ' then leaves the totals unset.
            If DataGridView1.Rows.Count > 0 Then
                Dim t1, t2, t3 As Double
                For b As Integer = 0 To DataGridView1.Rows.Count - 1
                    t1 = t1 + Val(DataGridView1.Rows(b).Cells(6).Value.ToString)
                    t2 = t2 + Val(DataGridView1.Rows(b).Cells(8).Value.ToString)
                    t3 = t3 + Val(DataGridView1.Rows(b).Cells(10).Value.ToString)
                Next
                Me.t1.Text = t1.ToString("N0")
                Me.t2.Text = t2.ToString("N0")
                Me.t3.Text = t3.ToString("N0")
            End If
        Catch ex As Exception

        End Try

        ' flag is False only when Shown inserted this user's FrmFlag row, so a session that found
        ' the form locked never removes another user's lock.
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & code & "  and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub
    ''' <summary>
    ''' Sets the toolbar for edit mode, then switches to read-only mode if the record is already
    ''' saved or held elsewhere. Afterwards it derives the fiscal years and fills the totals.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim dt As New DataTable

        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = True
        sabt_form = False
        ' The first column is the proposal date. The second is a saved flag that, when True, locks
        ' the form and swaps Save for the other toolbar buttons.
        dt = objDbfunctions.FunQry("select  date_pishnahadi,sabt_hazinejari_pishnahadi from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX20.Text = Trim(dt.Rows(0).Item(0).ToString)

            If dt.Rows(0).Item(1) = True Then
                sabt_form = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False
                ToolStripButton5.Enabled = False
            End If
        Else
            ' With no budje_date row yet, one is created with today's date (date_roze) and the
            ' saved flag at 0. Later opens therefore take the branch above.
            TextBoxX20.Text = date_roze
            Dim com1 As New SqlClient.SqlCommand
            com1.Connection = ClsFunction.setcon()
            com1.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_pishnahadi, sabt_hazinejari_pishnahadi)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_pishnahadi, @sabt_hazinejari_pishnahadi)"
            com1.CommandType = CommandType.Text
            com1.Parameters.AddWithValue("@salmali", Val(id_salmali))
            com1.Parameters.AddWithValue("@code_a", code_a)
            com1.Parameters.AddWithValue("@code_sh", code_sh)
            com1.Parameters.AddWithValue("@code_b", code_b)
            com1.Parameters.AddWithValue("@code_da", code_da)
            com1.Parameters.AddWithValue("@code_dy", code_dy)
            com1.Parameters.AddWithValue("@date_pishnahadi", Trim(TextBoxX20.Text))
            com1.Parameters.AddWithValue("@sabt_hazinejari_pishnahadi", 0)
            com1.ExecuteNonQuery()
        End If

        If TextBoxX20.Text.Trim = "" Then
            TextBoxX20.Text = date_roze
        End If


        Dim dr As New DataGridViewCellStyle
        dr.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dr


        ' The form turns read-only if budje_date has flag_sabt '1' or if FrmFlagShow lists another
        ' user (CodeKarbar differs) for the same form, code and organisation. Setting flag True
        ' then keeps FormClosing from deleting any lock.
        flag = False
        Dim dtf As New DataTable
        dtf = objDbfunctions.FunQry("select flag_hazinejari from budje_date  where ( flag_sabt='1') and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Or dtf.Rows.Count > 0 Then
            sabt_form = True
            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
            ToolStripButton5.Enabled = False
        Else
            ' Otherwise this user claims the form by inserting a FrmFlag row, which FormClosing
            ' deletes.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
                                                                 "values('" & code & "','" & Me.Name.Trim & "','0','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
        End If

        LabelX13.Text = ArgaBe
        dt = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' The year is the first four characters of the shoro value of the current fiscal
            ' year's row. It stays at its previous value if no row is found.
            sal = Val(Mid(dt.Rows(0).Item(0).ToString, 1, 4))
        End If

        sal_gagl = False
        sal_magabl = False
        code_sal_gabl = 0
        code_sal_magabl = 0

        ' The previous year, sal-1, is matched on the first four characters of shoro. The highest
        ' code wins because of the descending order. sal_gagl and code_sal_gabl record whether it
        ' was found and its code.
        dt = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & (sal - 1).ToString & "'  and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sal_gagl = True
            code_sal_gabl = Val(dt.Rows(0).Item(1).ToString)

        End If

        ' The same lookup for year sal-2 fills sal_magabl and code_sal_magabl.
        dt = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & (sal - 2).ToString & "'  and code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY code DESC ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sal_magabl = True
            code_sal_magabl = Val(dt.Rows(0).Item(1).ToString)
        End If

        DataGridView11.Columns(1).HeaderText = "عملکرد قطعی"
        DataGridView11.Columns(2).HeaderText = "مصوب "
        DataGridView11.Columns(3).HeaderText = "مبلغ پيشنهادی"

        ' For example, with sal 1400 the headers read years 1398, 1399 and 1400.
        DataGridView1.Columns(6).HeaderText = "سال " & (sal - 2).ToString
        DataGridView1.Columns(8).HeaderText = "سال " & (sal - 1).ToString
        DataGridView1.Columns(10).HeaderText = "سال " & sal.ToString

        ' The combo is set to its first item before totalling, so set_jammablag filters on code_k
        ' '1'.
        ComboBoxEx1.SelectedIndex = 0
        set_jammablag()


    End Sub

End Class
