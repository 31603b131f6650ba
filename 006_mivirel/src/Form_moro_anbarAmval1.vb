Imports System.Data.SqlClient
Public Class Form_moro_anbarAmval1
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    Dim i, j, k As Double
    Dim s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12 As String


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Expects a ten-character "yyyy/MM/dd" Persian date; once the slashes are removed the rest
        ' must be numeric, otherwise the function returns the string "0" instead of a date.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0
        Try
            ' Only the exact length is checked, so the fixed offsets below are relied on to find
            ' the year, month and day; any other length also yields "0".
            If ShamsiDate.Length <> 10 Then Return 0
            Dim PC As New System.Globalization.PersianCalendar
            ' The year, month and day are cut at offsets 0, 5 and 8 and implicitly converted to
            ' integers, so "1399/07/15" becomes year 1399, month 7, day 15 in the Persian era; a
            ' month or day out of range makes ToDateTime throw, which the Catch turns into "0".
            Dim MilDate As DateTime = PC.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            ' The Gregorian result is formatted with the current thread culture's short date
            ' pattern, so the returned text depends on the machine's regional settings.
            Return MilDate.ToShortDateString

        Catch ex As Exception

            ' Any conversion failure is reported with the same "0" marker used for bad input, so
            ' callers cannot tell the two cases apart.
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the grid for the selected tab by building one SQL statement, running it through
    ''' objDbfunctions.FunQry and mapping the resulting columns onto fixed grid column positions.
    ''' </summary>
    Sub data_show()

        Try
            ' Detaching the old source first stops the grid from showing the previous tab's rows
            ' while the new table is loaded.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        Dim dt1 As New DataTable

        Dim qury As String = ""
        ' Tab 0 lists the lines of DarkastAnbar2 (joined to their header, item and account rows)
        ' alongside any havale_a2 lines whose salmaliKh, code_gKh and rKh point back to that line.
        If TabControl1.SelectedTabIndex = 0 Then

            qury = qury & " SELECT        DarkastAnbar2.code_k, kala.name2, DarkastAnbar2.code_g, DarkastAnbar1.date, DarkastAnbar2.tadad, havale_a2.code_h, havale_a1.date AS dateh, havale_a2.tadad AS tadadh, "
            ' Mande subtracts the matched havale_a2 quantity from the line quantity, with ISNULL
            ' turning a missing match into zero, so a line of tadad 10 with no matching havale_a2
            ' row gives Mande 10. A line matched by two havale_a2 rows appears twice, each with
            ' its own subtraction.
            qury = qury & "     isnull( DarkastAnbar2.tadad,0)-isnull(havale_a2.tadad,0) as Mande,  havale_a2.code_a, anbar.name, DarkastAnbar1.ShAndikator, DarkastAnbar1.DateAndikator, hasab_moein.code_h AS CodeD, hasab_moein.name2 AS NameD, hasab_moein_1.code_h AS CodeM, "
            qury = qury & "      hasab_moein_1.name2 AS NmaeM"
            qury = qury & " FROM            hasab_moein AS hasab_moein_1 RIGHT OUTER JOIN"
            qury = qury & "     kala INNER JOIN"
            qury = qury & "    DarkastAnbar1 INNER JOIN"
            qury = qury & "   DarkastAnbar2 ON DarkastAnbar1.salmali = DarkastAnbar2.salmali AND DarkastAnbar1.code_a = DarkastAnbar2.code_a AND DarkastAnbar1.code_g = DarkastAnbar2.code_g ON "
            qury = qury & "     kala.salmali = DarkastAnbar2.salmali AND kala.code1 = DarkastAnbar2.code_g_k AND kala.code2 = DarkastAnbar2.code_m_k ON hasab_moein_1.code2 = DarkastAnbar1.Code2M AND "
            qury = qury & "     hasab_moein_1.code1 = DarkastAnbar1.Code1M AND hasab_moein_1.salmali = DarkastAnbar1.salmali LEFT OUTER JOIN"
            qury = qury & "    hasab_moein ON DarkastAnbar1.Code2D = hasab_moein.code2 AND DarkastAnbar1.Code1D = hasab_moein.code1 AND DarkastAnbar1.salmali = hasab_moein.salmali LEFT OUTER JOIN"
            qury = qury & "   havale_a1 RIGHT OUTER JOIN"
            qury = qury & "  anbar RIGHT OUTER JOIN"
            qury = qury & "     havale_a2 ON anbar.salmali = havale_a2.salmali AND anbar.code = havale_a2.code_a ON havale_a1.code_a = havale_a2.code_a AND havale_a1.salmali = havale_a2.salmali AND "
            qury = qury & "    havale_a1.code_h = havale_a2.code_h ON DarkastAnbar2.code_m_k = havale_a2.code_m_k AND DarkastAnbar2.code_g_k = havale_a2.code_k_k AND "
            qury = qury & "      DarkastAnbar2.salmali = havale_a2.salmaliKh AND DarkastAnbar2.code_g = havale_a2.code_gKh AND DarkastAnbar2.r = havale_a2.rKh "

            ' Doubling single quotes lets codesalmali be embedded as a T-SQL string literal, so a
            ' value like a'b is sent as 'a''b'; rows are ordered by code_g and then by line number
            ' r.
            qury = qury & " where   DarkastAnbar2.salmali ='" & Replace(modPublic.codesalmali, "'", "''") & "' order by  DarkastAnbar2.code_g,DarkastAnbar2.r "



        End If

        ' Tab 1 starts from Darkhastkharid2 lines and walks through g_anbar2 rows linked by
        ' salmaliKh, code_gKh and rKh, then on to havale_a2 rows whose sh_gabz equals that
        ' g_anbar2 code_g.
        If TabControl1.SelectedTabIndex = 1 Then


            qury = qury & " SELECT        Darkhastkharid2.code_k, kala.name2, Darkhastkharid2.code_g, Darkhastkharid1.date, Darkhastkharid2.tadad, havale_a2.code_h, havale_a1.date AS dateh, havale_a2.tadad AS tadadh, "
            qury = qury & "      ISNULL(Darkhastkharid2.tadad, 0) - ISNULL(havale_a2.tadad, 0) AS Mande, havale_a2.code_a, anbar.name, Darkhastkharid1.ShAndikator, Darkhastkharid1.DateAndikator, "
            qury = qury & "      hasab_moein.code_h AS CodeD, hasab_moein.name2 AS NameD, hasab_moein_1.code_h AS CodeM, hasab_moein_1.name2 AS NmaeM, g_anbar2.code_g AS Expr1, g_anbar1.date AS Expr2, "
            ' Mandeg compares the line quantity with the g_anbar2 quantity, so a line of tadad 8
            ' with a g_anbar2 row of tadad 5 gives 3, and 8 when there is no g_anbar2 row.
            qury = qury & "       g_anbar2.tadad AS tadadg, ISNULL(Darkhastkharid2.tadad, 0) - ISNULL(g_anbar2.tadad, 0) AS Mandeg"
            qury = qury & " FROM            hasab_moein RIGHT OUTER JOIN"
            qury = qury & "     anbar RIGHT OUTER JOIN"
            qury = qury & "     g_anbar1 ON anbar.salmali = g_anbar1.salmali AND anbar.code = g_anbar1.code_a RIGHT OUTER JOIN"
            qury = qury & "    havale_a2 RIGHT OUTER JOIN"
            qury = qury & "     g_anbar2 ON havale_a2.code_m_k = g_anbar2.code_m_k AND havale_a2.code_k_k = g_anbar2.code_g_k AND havale_a2.sh_amval = g_anbar2.sh_amval AND "
            qury = qury & "    havale_a2.sh_gabz = g_anbar2.code_g AND havale_a2.code_a = g_anbar2.code_a AND havale_a2.salmali = g_anbar2.salmali LEFT OUTER JOIN"
            qury = qury & "     havale_a1 ON havale_a2.code_a = havale_a1.code_a AND havale_a2.salmali = havale_a1.salmali AND havale_a2.code_h = havale_a1.code_h ON "
            qury = qury & "      g_anbar1.salmali = g_anbar2.salmali AND g_anbar1.code_a = g_anbar2.code_a AND g_anbar1.code_g = g_anbar2.code_g RIGHT OUTER JOIN"
            qury = qury & "     kala INNER JOIN"
            qury = qury & "     Darkhastkharid1 INNER JOIN"
            qury = qury & "       Darkhastkharid2 ON Darkhastkharid1.salmali = Darkhastkharid2.salmali AND Darkhastkharid1.code_g = Darkhastkharid2.code_g ON kala.salmali = Darkhastkharid2.salmali AND "
            qury = qury & "      kala.code1 = Darkhastkharid2.code_g_k AND kala.code2 = Darkhastkharid2.code_m_k ON g_anbar2.salmaliKh = Darkhastkharid2.salmali AND "
            qury = qury & "      g_anbar2.code_gKh = Darkhastkharid2.code_g AND g_anbar2.rKh = Darkhastkharid2.r LEFT OUTER JOIN"
            qury = qury & "       hasab_moein AS hasab_moein_1 ON Darkhastkharid1.Code2M = hasab_moein_1.code2 AND Darkhastkharid1.Code1M = hasab_moein_1.code1 AND Darkhastkharid1.salmali = hasab_moein_1.salmali ON "
            qury = qury & "       hasab_moein.code2 = Darkhastkharid1.Code2D AND hasab_moein.code1 = Darkhastkharid1.Code1D AND hasab_moein.salmali = Darkhastkharid1.salmali "


            qury = qury & " where   Darkhastkharid2.salmali ='" & Replace(modPublic.codesalmali, "'", "''") & "' order by  Darkhastkharid2.code_g,Darkhastkharid2.r  "


        End If

        ' For tabs other than 0 and 1 qury stays empty when it reaches FunQry.
        dt1 = objDbfunctions.FunQry(qury, ClsFunction.DataType.DataTable)


        ' Editing is turned off before binding so the grid is read-only for every tab.
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False

        DataGridView1.DataSource = dt1


        ' Grid columns are bound by position, so reordering columns in the designer would attach
        ' these field names to the wrong headers.
        DataGridView1.RootTable.Columns(0).DataMember = "code_k"
        DataGridView1.RootTable.Columns(1).DataMember = "name2"
        DataGridView1.RootTable.Columns(2).DataMember = "code_g"

        DataGridView1.RootTable.Columns(3).DataMember = "date"
        DataGridView1.RootTable.Columns(4).DataMember = "tadad"
        ' Columns 5 to 8 take fields that only the tab 1 query returns; on tab 0 they are hidden
        ' by the tab-change and Shown handlers.
        DataGridView1.RootTable.Columns(5).DataMember = "Expr1"

        DataGridView1.RootTable.Columns(6).DataMember = "Expr2"
        DataGridView1.RootTable.Columns(7).DataMember = "tadadg"
        DataGridView1.RootTable.Columns(8).DataMember = "Mandeg"

        DataGridView1.RootTable.Columns(9).DataMember = "code_h"
        DataGridView1.RootTable.Columns(10).DataMember = "dateh"


        ' Columns 11 and 12 are not rebound here and keep whatever binding they already have.
        DataGridView1.RootTable.Columns(13).DataMember = "code_a"
        DataGridView1.RootTable.Columns(14).DataMember = "name"

        DataGridView1.RootTable.Columns(15).DataMember = "ShAndikator"
        DataGridView1.RootTable.Columns(16).DataMember = "DateAndikator"

        DataGridView1.RootTable.Columns(17).DataMember = "CodeD"
        DataGridView1.RootTable.Columns(18).DataMember = "NameD"
        DataGridView1.RootTable.Columns(19).DataMember = "CodeM"
        DataGridView1.RootTable.Columns(20).DataMember = "NmaeM"

        ' Clearing sort keys makes the rows appear in the ORDER BY sequence of the query rather
        ' than a sort left from before.
        DataGridView1.RootTable.SortKeys.Clear()

        ' The two text boxes are blanked on every reload, and the same two are also cleared
        ' whenever the tab changes.
        TextBox4.Text = ""
        TextBox2.Text = ""

    End Sub
    Private Sub Form_moro_anbarmval_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Dropping the filter condition and blanking filter cells 0 to 6 means the grid does not
        ' reopen with a filter still applied; errors while blanking are ignored.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""

        Catch ex As Exception


        End Try
    End Sub


    Private Sub Form_moro_factor_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The tab is chosen before the grid is cleared, and columns 5 to 8 are then hidden to
        ' match the tab 0 layout.
        TabControl1.SelectedTab = TabItem7

        Try
            DataGridView1.DataSource = Nothing
            TextBox4.Text = ""
            TextBox2.Text = ""
        Catch ex As Exception
        End Try
        DataGridView1.RootTable.Columns(5).Visible = False
        DataGridView1.RootTable.Columns(6).Visible = False

        DataGridView1.RootTable.Columns(7).Visible = False
        DataGridView1.RootTable.Columns(8).Visible = False

        Me.ActiveControl = DataGridView1



    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        ' Commas are stripped before Val so an already formatted value can be reformatted, e.g.
        ' "1,2345" becomes "12,345"; the # pattern prints nothing for zero, so empty or zero input
        ' leaves the box empty.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, ",", "")), "###,###,###,###,###")
        ' Putting the caret at the end lets typing continue after the text is replaced.
        TextBox2.SelectionStart = Len(TextBox2.Text)

    End Sub


    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_bargasht_factor_a.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Form_sabt_factora.ShowDialog()

    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The dialog opens only while Form_moro_asnad_a.b_hasab is True; otherwise the click does
        ' nothing.
        If Form_moro_asnad_a.b_hasab = True Then

            Form_shomare_gozari_factora.ShowDialog()

        End If

    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same b_hasab check as Button37: without it set the dialog is not shown.
        If Form_moro_asnad_a.b_hasab = True Then

            Form_darj_factor_a.ShowDialog()
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Every keystroke in TextBox5 re-runs the full query, so typing causes one database round
        ' trip per change.
        data_show()
    End Sub

    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try


            ' Rows with a blank column 3 are skipped; a missing current row throws, and the Catch
            ' below silently ignores it.
            If Trim(DataGridView1.CurrentRow.Cells(3).Value) = "" Then Exit Sub

            ' The tab index selects which detail form opens; cells 1, 2 and 3 of the current row
            ' are copied into that form's text boxes before it is shown modally.
            If TabControl1.SelectedTabIndex = 0 Then


                Form_Gabz_Anbar_riyali1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_riyali1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
                Form_Gabz_Anbar_riyali1.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
                Form_Gabz_Anbar_riyali1.ShowDialog()
            End If

            If TabControl1.SelectedTabIndex = 1 Then

                Form_Havale_Anbar_riyali.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
                Form_Havale_Anbar_riyali.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
                Form_Havale_Anbar_riyali.ShowDialog()
            End If

            If TabControl1.SelectedTabIndex = 2 Then

                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 3 Then


                Form_Havale_Anbar_riyali_amval.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
                Form_Havale_Anbar_riyali_amval.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
                Form_Havale_Anbar_riyali_amval.ShowDialog()
            End If

            If TabControl1.SelectedTabIndex = 4 Then

                Form_DarkhastKar1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_DarkhastKar1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
                Form_DarkhastKar1.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)

                Form_DarkhastKar1.ShowDialog()

            End If
            If TabControl1.SelectedTabIndex = 5 Then

                Form_DarkhastAsAnbar.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_DarkhastAsAnbar.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
                Form_DarkhastAsAnbar.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)

                Form_DarkhastAsAnbar.ShowDialog()

            End If

            If TabControl1.SelectedTabIndex = 6 Then

                ' Tab 6 passes only cell 3, unlike the other tabs which also pass cells 1 and 2.
                Form_DarkhastKharid2.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)

                Form_DarkhastKharid2.ShowDialog()

            End If


        Catch ex As Exception



        End Try

    End Sub

    Private Sub جدیدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Form_control_AnbarAmval.ShowDialog()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' Clears the grid filter the same way as on closing, then empties TextBox5 and reloads.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""

        Catch ex As Exception


        End Try
        ' If TextBox5 held text, Clear raises TextChanged, which already calls data_show; the
        ' explicit call below also runs, so a reload happens even when the box was empty.
        TextBox5.Clear()
        data_show()

    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged

        ' Switching tabs resets these counters, detaches the data and clears the text boxes, so a
        ' new tab shows nothing until data_show runs again.
        j = 0
        k = 0

        Try
            DataGridView1.DataSource = Nothing
            TextBox4.Text = ""
            TextBox2.Text = ""
            ' Columns 5 to 8 carry the fields that only the tab 1 query returns, so they are shown
            ' on tab 1 and hidden on tab 0; other tab indexes leave their visibility unchanged.
            If TabControl1.SelectedTabIndex = 0 Then


                DataGridView1.RootTable.Columns(5).Visible = False
                DataGridView1.RootTable.Columns(6).Visible = False

                DataGridView1.RootTable.Columns(7).Visible = False
                DataGridView1.RootTable.Columns(8).Visible = False

            End If
            If TabControl1.SelectedTabIndex = 1 Then


                DataGridView1.RootTable.Columns(5).Visible = True
                DataGridView1.RootTable.Columns(6).Visible = True

                DataGridView1.RootTable.Columns(7).Visible = True
                DataGridView1.RootTable.Columns(8).Visible = True


            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub Form_moro_factora_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Form_moro_anbarmval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Each load redefines the DarkastAnbar view with ALTER VIEW, so the database login needs
        ' permission to alter views and the view must already exist; the query result is not kept.
        objDbfunctions.FunQry("Alter VIEW [dbo].[DarkastAnbar] AS SELECT        DarkastAnbar1.salmali, DarkastAnbar1.code_a, anbar.name, DarkastAnbar1.code_g, DarkastAnbar1.date, DarkastAnbar2.r, DarkastAnbar2.code_k, DarkastAnbar2.code_g_k,  " & _
" DarkastAnbar2.code_m_k, kala.name2, DarkastAnbar2.tadad, DarkastAnbar1.sabt, kala.vahad, DarkastAnbar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastAnbar1.code_kf,  " & _
" DarkastAnbar1.code_mf, hasab_moein_2.name2 AS name_f, hasab_moein_2.code_h, DarkastAnbar1.sharh, DarkastAnbar2.tozihat, DarkastAnbar1.Code1D, DarkastAnbar1.Code2D,  " & _
"  DarkastAnbar1.ShAndikator, DarkastAnbar1.DateAndikator, DarkastAnbar1.Code1M, DarkastAnbar1.Code2M, hasab_moein_1.code_h AS code_hD, hasab_moein_1.name2 AS name_hD,   " & _
" hasab_moein.code_h AS code_hM, hasab_moein.name2 AS name_hM" & _
" FROM            hasab_moein RIGHT OUTER JOIN    DarkastAnbar1 ON hasab_moein.code1 = DarkastAnbar1.Code1M AND hasab_moein.code2 = DarkastAnbar1.Code2M AND     " & _
" hasab_moein.salmali = DarkastAnbar1.salmali LEFT OUTER JOIN    hasab_moein AS hasab_moein_1 ON DarkastAnbar1.Code1D = hasab_moein_1.code1 AND DarkastAnbar1.Code2D = hasab_moein_1.code2 AND   " & _
" DarkastAnbar1.salmali = hasab_moein_1.salmali LEFT OUTER JOIN  hasab_moein AS hasab_moein_2 ON DarkastAnbar1.salmali = hasab_moein_2.salmali AND DarkastAnbar1.code_kf = hasab_moein_2.code1 AND   " & _
" DarkastAnbar1.code_mf = hasab_moein_2.code2 LEFT OUTER JOIN    kala RIGHT OUTER JOIN  DarkastAnbar2 ON kala.code1 = DarkastAnbar2.code_g_k AND kala.code2 = DarkastAnbar2.code_m_k AND kala.salmali = DarkastAnbar2.salmali LEFT OUTER JOIN   anbar ON " & _
"DarkastAnbar2.code_a = anbar.code AND DarkastAnbar2.salmali = anbar.salmali ON DarkastAnbar1.salmali = DarkastAnbar2.salmali AND   " & _
" DarkastAnbar1.code_a = DarkastAnbar2.code_a AND DarkastAnbar1.code_g = DarkastAnbar2.code_g GROUP BY DarkastAnbar1.salmali, DarkastAnbar1.code_a, anbar.name, DarkastAnbar1.code_g, DarkastAnbar1.date, DarkastAnbar2.r, DarkastAnbar2.code_k, DarkastAnbar2.code_g_k,   " & _
" DarkastAnbar2.code_m_k, kala.name2, DarkastAnbar2.tadad, DarkastAnbar1.sabt, kala.vahad, DarkastAnbar1.falag, DarkastAnbar1.code_kf, DarkastAnbar1.code_mf,   " & _
" hasab_moein_2.name2, hasab_moein_2.code_h, DarkastAnbar1.sharh, DarkastAnbar2.tozihat, DarkastAnbar1.Code1D, DarkastAnbar1.Code2D, DarkastAnbar1.ShAndikator, " & _
" DarkastAnbar1.DateAndikator, DarkastAnbar1.Code1M, DarkastAnbar1.Code2M, hasab_moein_1.code_h, hasab_moein_1.name2, hasab_moein.code_h, hasab_moein.name2", ClsFunction.DataType.DataTable)
        ' The Darkhastkharid view is redefined the same way; its mab_k column is mab_v times
        ' tadad, so a line with mab_v 1500 and tadad 4 gives 6000.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[Darkhastkharid] AS SELECT      Darkhastkharid1.salmali, dbo.Darkhastkharid1.code_g, dbo.Darkhastkharid1.date, dbo.Darkhastkharid2.r, dbo.Darkhastkharid2.code_k, dbo.Darkhastkharid2.code_g_k, dbo.Darkhastkharid2.code_m_k,  " & _
" kala.name2, dbo.Darkhastkharid2.tadad, dbo.Darkhastkharid2.mab_v, dbo.Darkhastkharid1.sabt, dbo.kala.vahad, dbo.Darkhastkharid1.falag,  " & _
" Darkhastkharid2.mab_v * dbo.Darkhastkharid2.tadad AS mab_k, dbo.Darkhastkharid1.Sharh, dbo.Darkhastkharid2.Moshakhasat, dbo.Darkhastkharid2.Tozihat, dbo.Darkhastkharid1.Code1D,  " & _
" Darkhastkharid1.Code2D, dbo.Darkhastkharid1.Code1M, dbo.Darkhastkharid1.Code2M, dbo.Darkhastkharid1.ShAndikator, dbo.Darkhastkharid1.DateAndikator, dbo.hasab_moein.code_h AS code_hD, " & _
" hasab_moein.name2 AS name_hD, hasab_moein_1.code_h AS code_hM, hasab_moein_1.name2 AS name_hM FROM          " & _
"Darkhastkharid1 LEFT OUTER JOIN  hasab_moein ON dbo.Darkhastkharid1.Code1D = dbo.hasab_moein.code1 AND dbo.Darkhastkharid1.Code2D = dbo.hasab_moein.code2 AND " & _
" Darkhastkharid1.salmali = dbo.hasab_moein.salmali LEFT OUTER JOIN  hasab_moein AS hasab_moein_1 ON dbo.Darkhastkharid1.Code1M = hasab_moein_1.code1 AND dbo.Darkhastkharid1.Code2M = hasab_moein_1.code2 AND  " & _
" Darkhastkharid1.salmali = hasab_moein_1.salmali LEFT OUTER JOIN   Darkhastkharid2 ON dbo.Darkhastkharid1.salmali = dbo.Darkhastkharid2.salmali AND dbo.Darkhastkharid1.code_g = dbo.Darkhastkharid2.code_g LEFT OUTER JOIN " & _
" kala ON dbo.Darkhastkharid2.code_g_k = dbo.kala.code1 AND dbo.Darkhastkharid2.code_m_k = dbo.kala.code2 AND dbo.Darkhastkharid2.salmali = dbo.kala.salmali", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click


    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' An empty grid exits before Excel is started.
        If DataGridView1.RowCount < 1 Then Exit Sub
        ' The thread culture is switched to en-US for the Excel automation calls and always
        ' restored in the Finally block, including when an error occurs.
        Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

            Dim oXL As New Microsoft.Office.Interop.Excel.ApplicationClass With {.UserControl = True}
            oXL.Workbooks.Add()
            Dim oSheet As Object
            oSheet = oXL.Sheets(1)
            ' This local j hides the form-level field and counts Excel columns, which stay
            ' contiguous because hidden or uncaptioned grid columns are skipped.
            Dim j As Integer = 1
            For i As Integer = 1 To DataGridView1.RootTable.Columns.Count
                ' The header row uses the same visibility and caption test as the data loop below,
                ' so each header lines up with its data column.
                If DataGridView1.RootTable.Columns(i - 1).Visible And DataGridView1.RootTable.Columns(i - 1).Caption <> "" Then
                    oSheet.cells(1, j) = DataGridView1.RootTable.Columns(i - 1).Caption
                    j += 1
                End If
            Next

            j = 1
            For i As Integer = 0 To DataGridView1.RootTable.Columns.Count - 1

                If DataGridView1.RootTable.Columns(i).Caption <> "" And DataGridView1.RootTable.Columns(i).Visible = True Then

                    ' Data starts on sheet row 2 under the headers, so sheet row ii holds grid row
                    ' ii minus 2; with three grid rows, sheet rows 2 to 4 are filled.
                    For ii As Integer = 2 To DataGridView1.RowCount + 1
                        ' Cells are written one at a time through COM, so export time grows with
                        ' rows times visible columns.
                        oSheet.cells(ii, j) = DataGridView1.GetRow(ii - 2).Cells(i).Value
                    Next
                    j += 1
                End If
            Next
            oSheet = Nothing
            ' Excel is made visible only after all cells are filled, and with UserControl set it
            ' stays open for the user once the export finishes.
            oXL.Visible = True
        Catch ex As Exception
            ' Any failure while starting Excel or writing cells is shown in a right-aligned
            ' message box instead of being raised.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
        End Try
    End Sub
End Class
