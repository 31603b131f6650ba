' Loads ledger rows for one account path from sanad_kol, computes an opening balance, and shows
' the rows on DataGridView1 with a running balance and total boxes. ButtonX1 starts the chain:
' db_show calls mande, which calls filter and then reset_tabal. reset_tabal fills the shared table
' field, and mande fills the sum_m_bad and sum_m_bas opening sums. db_show then binds table, walks
' its rows to build manda, and writes the totals. The context-menu handler opens another form for
' the selected row's fiscal year and restores set_data.id_salmali afterwards.
Option Compare Text
Imports System.data.SqlClient

Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs filter first, then appends the per-user exclusions to whatever s2 holds at that point,
    ''' so the call order matters. Picks one of four query shapes from datefilter and ComboBox4 and
    ''' stores the result in table. If the index is neither 0 nor 1, table keeps its previous
    ''' contents.
    ''' </summary>
    Sub reset_tabal()
        Me.filter()

        ' Each clause drops sanad_kol rows (alias a) that match an entry in DatstrasiHesab for the
        ' current IdKarbar. Here an entry with matching code_g and code_k and code_m=0 hides that
        ' whole code_k. The next lines go one level deeper. A matching code_m entry with code_t=0
        ' hides that code_m. A matching code_t entry with code_t2=0 hides that code_t. A fully
        ' matching code_t2>0 entry hides that code_t2.
        s2 = s2 & " and code_k not in(select code_k from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k and code_m=0 ) "
        s2 = s2 & " and code_m not in(select code_m from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and code_t=0 ) "
        s2 = s2 & " and code_t not in(select code_t from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and a.code_t=code_t and code_t>0   and code_t2=0) "
        s2 = s2 & " and code_t2 not in(select code_t2 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and a.code_t=code_t  and code_t2>0  and a.code_t2=code_t2) "
        ' The same rule applied to the code_goroh and code_zirgoroh pair, matched against code_v1
        ' and code_v2. It is only active when code_goroh>0.
        s2 = s2 & " and code_goroh not in(select code_v1 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_goroh=code_v1 and  a.code_goroh>0  and code_v2=0 ) "
        s2 = s2 & " and code_zirgoroh not in(select code_v2 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_goroh=code_v1  and  a.code_goroh>0 and a.code_zirgoroh=code_v2 ) "

        ' With datefilter set there is no salmali condition and rows sort by date_s first. Without
        ' it, rows are limited to set_data.id_salmali and sort by NameCode_s, then r. NameCode_s
        ' is spliced in as a column expression aliased code_s, while the raw code_s is also
        ' returned as code_sa.
        If datefilter Then
            If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 0 Then
                table = objDbfunctions.FunQry("SELECT     salmali, " & NameCode_s & "  as  code_s, date_s, sharh_articl , code_g, code_k, mab_bad, mab_bas, noe_bad_bas, code_hk, name_k , shomare,chek,sh_fish ,code_s as code_sa " & _
                                "  FROM sanad_kol as a  where code_g = " & Form_Daftare_Tafsili.g & " " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & " " & _
                                "   and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & "and code_t = " & Form_Daftare_Tafsili.t & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by date_s,  " & NameCode_s & "  ,r ", ClsFunction.DataType.DataTable)
            End If

            ' Index 1 is the same query plus an equality test on code_t2.
            If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 1 Then
                table = objDbfunctions.FunQry("SELECT     salmali,  " & NameCode_s & "  as  code_s, date_s, sharh_articl , code_g, code_k, mab_bad, mab_bas, noe_bad_bas, code_hk, name_k , shomare,chek,sh_fish  ,code_s as code_sa " & _
                          " FROM sanad_kol as a  where code_g = " & Form_Daftare_Tafsili.g & " " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & " " & _
                                " and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & "and code_t = " & Form_Daftare_Tafsili.t & " and code_t2 = " & Form_Daftare_Tafsili.t2 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by date_s,  " & NameCode_s & "  ,r ", ClsFunction.DataType.DataTable)
            End If
        Else
            If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 0 Then
                table = objDbfunctions.FunQry("SELECT     salmali,  " & NameCode_s & "  as  code_s, date_s, sharh_articl , code_g, code_k, mab_bad, mab_bas, noe_bad_bas, code_hk, name_k , shomare,chek,sh_fish  ,code_s as code_sa  FROM sanad_kol as a " & _
                          " where (salmali =" & set_data.id_salmali & ") " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & " and code_g = " & Form_Daftare_Tafsili.g & " " & _
                              " and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & "and code_t = " & Form_Daftare_Tafsili.t & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                              "order by   " & NameCode_s & "  ,r ", ClsFunction.DataType.DataTable)

            End If

            If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 1 Then
                table = objDbfunctions.FunQry("SELECT     salmali,  " & NameCode_s & "  as  code_s, date_s, sharh_articl , code_g, code_k, mab_bad, mab_bas, noe_bad_bas, code_hk, name_k , shomare,chek,sh_fish  ,code_s as code_sa  FROM sanad_kol as a " & _
                              " where (salmali =" & set_data.id_salmali & ") " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & " and code_g = " & Form_Daftare_Tafsili.g & " " & _
                              " and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & "and code_t = " & Form_Daftare_Tafsili.t & " and code_t2 = " & Form_Daftare_Tafsili.t2 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                              "order by   " & NameCode_s & "  ,r ", ClsFunction.DataType.DataTable)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Calls filter and reset_tabal, zeroes all four sums, then works out which fiscal year s_m the
    ''' opening sums come from. It fills sum_m_bad and sum_m_bas only when ComboBox4 is 0 or 1 and
    ''' the visibility and checkbox test below passes; otherwise both stay 0.
    ''' </summary>
    Private Sub mande()
        Me.filter()
        Me.reset_tabal()

        sum_m_bad = 0
        sum_m_bas = 0
        sum_bad = 0
        sum_bas = 0
        ' Defaults to the current fiscal year. The date-filter branch below may replace it.
        Dim s_m As Integer = set_data.id_salmali

        If datefilter Then

            ' The year is the first four characters of TextBox3. For example, "1399/05/10" gives
            ' the condition shoro >= '1399/01/01' and payan <= '1399/12/30', with any single quote
            ' doubled. Only the first matching sal_mali row is used, and s_m is left unchanged if
            ' none matches.
            Dim ta As New DataTable
            ta = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Tafsili.TextBox3.Text), 1, 4), "'", "''") & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Tafsili.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", ClsFunction.DataType.DataTable)
            If ta.Rows.Count > 0 Then
                s_m = Val(ta.Rows(0)(0).ToString)
            End If

        End If


        ' Same six access exclusions as in reset_tabal, appended to s_m_code so the opening sums
        ' skip the same rows the grid skips.
        s_m_code = s_m_code & " and code_k not in(select code_k from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k and code_m=0 ) "
        s_m_code = s_m_code & " and code_m not in(select code_m from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and code_t=0 ) "
        s_m_code = s_m_code & " and code_t not in(select code_t from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and a.code_t=code_t and code_t>0   and code_t2=0) "
        s_m_code = s_m_code & " and code_t2 not in(select code_t2 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and a.code_t=code_t  and code_t2>0  and a.code_t2=code_t2) "
        s_m_code = s_m_code & " and code_goroh not in(select code_v1 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_goroh=code_v1  and  a.code_goroh>0 and code_v2=0 ) "
        s_m_code = s_m_code & " and code_zirgoroh not in(select code_v2 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  a.code_goroh=code_v1  and  a.code_goroh>0 and a.code_zirgoroh=code_v2 ) "

        If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 0 Then
            ' Opening sums are only computed when Form_Daftare_Tafsili is visible and CheckBoxX1
            ' is checked. Otherwise both stay 0 and the running balance starts from zero.
            If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.CheckBoxX1.Checked Then
                ' Restricted to year s_m plus s_m_code and s_m_date. Val converts the returned
                ' text, so empty text yields 0.
                sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM ( mab_bad)   FROM sanad_kol as a  where (salmali =" & s_m & ") and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s_m_code & s_m_date & _
                                            " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & " and code_t = " & Form_Daftare_Tafsili.t & " ", ClsFunction.DataType.Desimal).ToString)

                sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM(mab_bas)   FROM sanad_kol as a  where (salmali =" & s_m & ") and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s_m_code & s_m_date & _
                                        " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & " and code_t = " & Form_Daftare_Tafsili.t & "", ClsFunction.DataType.Desimal).ToString)


            End If
        End If

        If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 1 Then
            If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.CheckBoxX1.Checked Then

                ' Index 1 variant: identical sums with code_t2 added to the match.
                sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM ( mab_bad)   FROM sanad_kol as a   where (salmali =" & s_m & ") and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s_m_code & s_m_date & _
                                             " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & " and code_t = " & Form_Daftare_Tafsili.t & " and code_t2 = " & Form_Daftare_Tafsili.t2 & "", ClsFunction.DataType.Desimal).ToString)

                sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM(mab_bas)   FROM sanad_kol as a  where (salmali =" & s_m & ") and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s_m_code & s_m_date & _
                                                 " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " and code_m = " & Form_Daftare_Tafsili.m & " and code_t = " & Form_Daftare_Tafsili.t & " and code_t2 = " & Form_Daftare_Tafsili.t2 & "", ClsFunction.DataType.Desimal).ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the data through mande, then rebinds the grid. It fills grid columns 5–7 by hand
    ''' and writes opening, period and closing figures to the text boxes.
    ''' </summary>
    Sub db_show()
        mande()

        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style

        ' Clearing DataSource first makes the grid drop the old binding before table is attached
        ' again.
        DataGridView1.DataSource = Nothing


        ' With automatic columns off, only the designer's columns show. Columns 0–4, 8 and 9 are
        ' bound by name, and 5–7 are filled in the loop below.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = table

        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date_s"
        DataGridView1.Columns(2).DataPropertyName = "sharh_articl"
        DataGridView1.Columns(3).DataPropertyName = "mab_bad"
        DataGridView1.Columns(4).DataPropertyName = "mab_bas"

        DataGridView1.Columns(8).DataPropertyName = "salmali"
        DataGridView1.Columns(9).DataPropertyName = "code_sa"

        ' The running balance starts from the opening difference.
        manda = sum_m_bad - sum_m_bas
        Dim ex As Boolean = False
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Column 12 of table is chek. If it converts to True, cell 7 shows Val of shomare
                ' (column 11); otherwise it shows trimmed sh_fish (column 13). A value that cannot
                ' convert, such as a database null, counts as False.
                Try
                    ex = table.Rows(i)(12)
                Catch exc As Exception
                    ex = False
                End Try
                If ex Then
                    DataGridView1.Rows(i).Cells(7).Value = Val(table.Rows(i)(11).ToString)
                Else
                    DataGridView1.Rows(i).Cells(7).Value = Trim(table.Rows(i)(13).ToString)

                End If

                ' Worked example: opening manda of 1000, then a row with mab_bad 0 and mab_bas
                ' 1500. That gives manda = -500, so cell 5 gets the second label and cell 6 shows
                ' 500. A zero balance leaves cell 5 empty.
                manda = manda + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) - CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                If manda > 0 Then
                    DataGridView1.Rows(i).Cells(5).Value = "بد"
                ElseIf manda < 0 Then
                    DataGridView1.Rows(i).Cells(5).Value = "بس"
                Else
                    DataGridView1.Rows(i).Cells(5).Value = ""
                End If
                DataGridView1.Rows(i).Cells(6).Value = Math.Abs(manda)

                ' These totals cover only the listed rows. The opening sums are added separately
                ' below.
                sum_bad = sum_bad + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
                sum_bas = sum_bas + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
            Next
        End If

        ' Example: sum_m_bad 1000, sum_m_bas 400, sum_bad 200, sum_bas 900. That gives X6 = 1200,
        ' X7 = 1300 and X2 = -100. TextBoxX1 is first set to 600 (absolute value), then
        ' overwritten to the signed 600 below. Commas are stripped before CDec so any thousands
        ' separators in the text do not break the conversion.
        Me.TextBoxX5.Text = sum_m_bad
        Me.TextBoxX3.Text = sum_m_bas
        Me.TextBoxX1.Text = Math.Abs(sum_m_bad - sum_m_bas)
        Me.TextBoxX6.Text = sum_bad + sum_m_bad
        Me.TextBoxX7.Text = sum_bas + sum_m_bas
        Me.TextBoxX2.Text = CDec(Replace(Me.TextBoxX6.Text, ",", "")) - CDec(Replace(Me.TextBoxX7.Text, ",", ""))
        Me.TextBoxX1.Text = CDec(Replace(Me.TextBoxX5.Text, ",", "")) - CDec(Replace(Me.TextBoxX3.Text, ",", ""))

    End Sub
    ''' <summary>
    ''' Rebuilds queries, sums and grid from the current filter state.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Me.db_show()
    End Sub

    ''' <summary>
    ''' Temporarily sets set_data.id_salmali to the selected row's salmali (cell 8) while
    ''' Form_sanad_ha1a is shown modally. It then restores the saved value, or restores it in the
    ''' Catch before showing the error. Nothing happens when the grid has no rows.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim s_m As Integer
        Try
            If DataGridView1.Rows.Count > 0 Then
                s_m = set_data.id_salmali
                set_data.id_salmali = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim)
                Form_sanad_ha1a.ShowDialog()
                set_data.id_salmali = s_m
            End If
        Catch ex As Exception
            set_data.id_salmali = s_m
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
