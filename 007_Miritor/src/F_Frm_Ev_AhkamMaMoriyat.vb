' Records, lists and prices trips for personnel, one row per trip in p_M_Mamoriyat, on a form that
' switches between a read-only browse state and an editable entry state. Load reads the
' financial-year bounds shoro and payan and copies the set_data codes, and Shown then calls Reset,
' which binds the grid to trips whose DateH lies inside those bounds. Picking a grid row writes
' the Id into t1 and t20, and t20's TextChanged handler loads that trip and sets which controls
' are enabled. save validates the fields, rejects trips that overlap the person's other trips, and
' computes the two allowance amounts by substituting day counts and salary amounts into formula
' text from the database before evaluating it. It then inserts or updates the row and calls Reset
' again. While editToolStripButton has put the form in edit mode (t1 disabled), the grid is
' ignored and closing is refused.
Imports System.Data.SqlClient

Public Class F_Frm_Ev_AhkamMaMoriyat
    ''' <summary>
    ''' Location codes of the destination, written as code_keshvar_Mahahe, code_ostan_Mahahe and
    ''' code_shahr_Mahahe on save. HezineSafar uses them to look up the city's Masafat. On this form
    ''' they are only set from a loaded trip or zeroed for a new one.
    ''' </summary>
    Public code_keshvar As Integer
    Public code_ostan As Integer
    Public code_shahr As Integer
    ''' <summary>
    ''' Taken from the highest-olaviat row of p_Ev_Ahkam_Moshakhasat for the person when a trip
    ''' loads, and 0 in entry state. Every formula and decree query passes it through Val and
    ''' splices it into its text.
    ''' </summary>
    Public code_estakhdam As Integer = 0
    ''' <summary>
    ''' Copied from the loaded trip's SandM column. A value above 0 makes editToolStripButton refuse
    ''' to unlock the record, and the entry state resets it to 0.
    ''' </summary>
    Dim SandM As Integer = 0
    ''' <summary>
    ''' Start and end of the selected financial year, read as text on Load. Reset uses them as the
    ''' DateH range of the grid query, and save requires DateH to fall between them. Both stay empty
    ''' when no p_sal_mali row matches.
    ''' </summary>
    Dim shoro As String
    Dim payan As String
    ''' <summary>
    ''' The five set_data codes as they were when the form loaded. FormClosing writes them back into
    ''' set_data before calling setSalmali, so set_data holds these values again after the form
    ''' closes.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    ''' <summary>
    ''' Enter or Down moves to t2. When t2 is still empty, Frm_f1_preronel is also opened modally so
    ''' a person can be picked.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
            If Trim(t2.Text) = "" Then
                Frm_f1_preronel.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up and Enter/Down move between neighbours. F1 opens the same Frm_f1_preronel dialog that t1
    ''' opens automatically, whether or not t2 already holds a value.
    ''' </summary>
    Private Sub t2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Frm_f1_preronel.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' t4's text goes through shamsi_to_miliadi.tabdil, and focus only moves on to t5 when IsDate
    ''' accepts the result. Otherwise an error is shown and the caret stays in t4. save repeats this
    ''' check, so skipping the field with the mouse does not bypass it.
    ''' </summary>
    Private Sub t4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If IsDate(shamsi_to_miliadi.tabdil(t4.Text)) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t4.Focus()
                Exit Sub
            End If
            t5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same date gate as t4, applied to t5. save later reads t5 for the year and month that pick
    ''' the formulas and decree amounts.
    ''' </summary>
    Private Sub t5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If IsDate(shamsi_to_miliadi.tabdil(t5.Text)) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t5.Focus()
                Exit Sub
            End If
            t6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same date gate applied to t6. The order check against t5 is done only in save, not here.
    ''' </summary>
    Private Sub t6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If IsDate(shamsi_to_miliadi.tabdil(t6.Text)) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t6.Focus()
                Exit Sub
            End If
            t7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Plain navigation. No numeric check is done here. save only requires that t7 and t8 are not
    ''' both 0.
    ''' </summary>
    Private Sub t7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves to the list control c1, which uses Left and Right for navigation.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then
            t7.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Fills t10 only when c1 is on its first item (index 0), and leaves t10 untouched otherwise.
    ''' The year and month come from t5: characters 1-4 give yy and characters 6-7 give mh, so text
    ''' shaped YYYY/MM/DD with month 03 yields mh = 3. The chosen formula row and city distance
    ''' drive the result. Nothing changes when either lookup returns no row.
    ''' </summary>
    Sub HezineSafar()
        If c1.SelectedIndex = 0 Then
            Dim tbl_mazaya_cal As DataTable
            Dim yy As Integer = Val(Mid(Trim(t5.Text), 1, 4))
            Dim mh As Integer = Val(Mid(Trim(t5.Text), 6, 2))
            ' Fetches the formula (Item 0) and condition (Item 1) for the literal benefit name.
            ' code_khososiat must equal the single top p_av_mazaya_khososiat.code_makhfi for the
            ' same set_data codes and code_estakhdam. That row must be the max code_makhfi whose
            ' execution and issue year/month are at or before yy/mh, with geyre_faal '0' and sabt
            ' '1'. Its validity year/month must also be after yy/mh, equal to it, 0 or null. Ties
            ' are ranked by p_av_moarefi_mazaya.sort and then by the latest issue.
            tbl_mazaya_cal = objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_mazaya=N'هزینه سفر'      and code_khososiat in( SELECT   top(1)     dbo.p_av_mazaya_khososiat.code_makhfi FROM            dbo.p_av_moarefi_mazaya RIGHT OUTER JOIN dbo.p_av_mazaya_khososiat ON dbo.p_av_moarefi_mazaya.code_dy = dbo.p_av_mazaya_khososiat.code_dy AND dbo.p_av_moarefi_mazaya.code_da = dbo.p_av_mazaya_khososiat.code_da AND  dbo.p_av_moarefi_mazaya.code_b = dbo.p_av_mazaya_khososiat.code_b AND dbo.p_av_moarefi_mazaya.code_sh = dbo.p_av_mazaya_khososiat.code_sh AND   dbo.p_av_moarefi_mazaya.code_a = dbo.p_av_mazaya_khososiat.code_a AND dbo.p_av_moarefi_mazaya.name_mazaya = dbo.p_av_mazaya_khososiat.name_mazaya where dbo.p_av_mazaya_khososiat.code_makhfi  IN(SELECT  max(code_makhfi)      FROM         dbo.p_av_mazaya_khososiat AS a     WHERE         a.name_mazaya = dbo.p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = dbo.p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & yy & " or  (a.sale_ejra= " & yy & "  and    a.mahe_ejra<=" & mh & " )) AND (a.sale_sodor < " & yy & " OR (a.sale_sodor =  " & yy & " AND a.mahe_sodor <=" & mh & ")and code_a= dbo.p_av_moarefi_mazaya.code_a and code_sh= dbo.p_av_moarefi_mazaya.code_sh and code_b= dbo.p_av_moarefi_mazaya.code_b and code_da= dbo.p_av_moarefi_mazaya.code_da and code_dy= dbo.p_av_moarefi_mazaya.code_dy)  ) and dbo.p_av_mazaya_khososiat.geyre_faal='0' and dbo.p_av_mazaya_khososiat.sabt='1' and (dbo.p_av_mazaya_khososiat.sal_etabar>" & yy & " or  dbo.p_av_mazaya_khososiat.sal_etabar='0' or  dbo.p_av_mazaya_khososiat.sal_etabar is null  or  (dbo.p_av_mazaya_khososiat.sal_etabar= " & yy & "  and    dbo.p_av_mazaya_khososiat.mah_etabar>=" & mh & " ))  and  dbo.p_av_mazaya_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and dbo.p_av_mazaya_khososiat.code_a='" & set_data.code_a & "'  and dbo.p_av_mazaya_khososiat.code_sh='" & set_data.code_sh & "' and dbo.p_av_mazaya_khososiat.code_b='" & set_data.code_b & "' and dbo.p_av_mazaya_khososiat.code_da='" & set_data.code_da & "' and dbo.p_av_mazaya_khososiat.code_dy='" & set_data.code_dy & "'   and  dbo.p_av_mazaya_khososiat.name_mazaya=N'هزینه سفر'   ORDER BY dbo.p_av_moarefi_mazaya.sort,sale_sodor DESC, mahe_sodor DESC   ) ", ClsFunction.DataType.DataTable)
            If tbl_mazaya_cal.Rows.Count > 0 Then

                Dim tbl_karkard14_1 As New DataTable
                ' Reads the destination city's Masafat using the three location codes. When the
                ' city is not found, t10 keeps its current text.
                tbl_karkard14_1 = objDbfunctions.FunQry("select Masafat from p_shahr where code_keshvar=" & code_keshvar & "  and code_ostan=" & code_ostan & " and code_shahr=" & code_shahr & " ", ClsFunction.DataType.DataTable)
                If tbl_karkard14_1.Rows.Count > 0 Then
                    ' The condition text has karkard14, karkard114 and karkard13 replaced by
                    ' Val(Masafat), and every "~" removed. Each Replace is a plain substring
                    ' replacement applied in this order.
                    Dim vvvv_0 = Trim(tbl_mazaya_cal.Rows(0).Item(1).ToString.Trim())
                    Dim vvv_0 As String = vvvv_0.Replace("karkard14", Val(tbl_karkard14_1.Rows(0).Item(0)).ToString.Trim()).Replace("~", "")
                    Dim vvvvv_0 = vvv_0.Replace("karkard114", Val(tbl_karkard14_1.Rows(0).Item(0)).ToString.Trim())
                    Dim vv_0 As String = vvvvv_0.Replace("karkard13", Val(tbl_karkard14_1.Rows(0).Item(0)).ToString.Trim())
                    ' Evaluates the formula when objtest_abarat_sharti.test accepts the
                    ' substituted condition, or when the raw condition is blank. Because Or does
                    ' not short-circuit, test is called even for a blank condition.
                    If objtest_abarat_sharti.test(Trim(vv_0), "", 0, False) Or Trim(tbl_mazaya_cal.Rows(0).Item(1).ToString.Trim()) = "" Then
                        ' The formula gets the same three placeholders replaced by the distance.
                        ' For example, Masafat 250 and a formula "karkard14*1000" become
                        ' "250*1000", which is handed to Evaluator.EvalToString.
                        Dim vvvv = Trim(tbl_mazaya_cal.Rows(0).Item(0).ToString.Trim())
                        Dim vvv As String = vvvv.Replace("karkard14", Val(tbl_karkard14_1.Rows(0).Item(0)).ToString.Trim()).Replace("~", "")
                        Dim vvvvv = vvv.Replace("karkard114", Val(tbl_karkard14_1.Rows(0).Item(0)).ToString.Trim())
                        Dim vv As String = vvvvv.Replace("karkard13", Val(tbl_karkard14_1.Rows(0).Item(0)).ToString.Trim())
                        ' Val turns the evaluator's string result into a number, so a non-numeric
                        ' result becomes 0. Assigning it back to the String vv then gives the text
                        ' shown in t10.
                        vv = Val(Evaluator.EvalToString(vv))
                        t10.Text = vv
                    Else
                        ' A failing condition clears t10 instead of leaving an older amount in it.
                        t10.Text = ""
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' On c1, Left goes back and Enter or Right goes forward, since Up and Down are left to the
    ''' control itself. Moving on to an empty t9 opens the city list with frm_name set to this
    ''' form's name, and the dialog is disposed once it closes.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Left Then
            t8.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            t9.Focus()
            If t9.Text.Trim = "" Then
                Frm_liste_shahrha.frm_name = "F_Frm_Ev_AhkamMaMoriyat"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Up returns to c1 and Enter/Down advances. F1 reopens the city list the same way c1_KeyDown
    ''' does, so a destination can be changed after one is already shown.
    ''' </summary>
    Private Sub t9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.Up Then
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t10.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Frm_liste_shahrha.frm_name = "F_Frm_Ev_AhkamMaMoriyat"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Up jumps back to c1 rather than t9. Enter or Down moves focus onto SaveToolStripButton
    ''' through the BindingNavigator, so the next Enter can trigger save.
    ''' </summary>
    Private Sub t10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown
        If e.KeyCode = Keys.Up Then
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    Private Sub t20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t20.TextChanged
        Dim dt As New DataTable
        dt = QryTable("SELECT        p_M_Mamoriyat.Id, p_M_Mamoriyat.code_p, p_M_Mamoriyat.code_estakhdam, p_etlate_persnel.name_p +' ' +  p_etlate_persnel.family_p as Name, p_M_Mamoriyat.DateH,   p_M_Mamoriyat.DateR, p_M_Mamoriyat.DateB, p_M_Mamoriyat.ModateBeytote, p_M_Mamoriyat.ModateBedonBeytote, p_M_Mamoriyat.code_keshvar_Mahahe,    p_M_Mamoriyat.code_ostan_Mahahe, p_M_Mamoriyat.code_shahr_Mahahe, p_M_Mamoriyat.Vasile, p_M_Mamoriyat.HazineSafar, p_shahr_show.name_shahr,(select top(1) code_estakhdam from p_Ev_Ahkam_Moshakhasat where code_p=p_M_Mamoriyat.code_p ORDER BY olaviat DESC)  as code_estakhdam,p_M_Mamoriyat.SandM  FROM            p_M_Mamoriyat INNER JOIN  p_shahr_show ON p_M_Mamoriyat.code_keshvar_Mahahe = p_shahr_show.code_keshvar AND p_M_Mamoriyat.code_ostan_Mahahe = p_shahr_show.code_ostan AND     p_M_Mamoriyat.code_shahr_Mahahe = p_shahr_show.code_shahr INNER JOIN  p_etlate_persnel ON p_M_Mamoriyat.code_p = p_etlate_persnel.code_p  where  p_M_Mamoriyat.Id='" & Val(t1.Text) & "' and  p_M_Mamoriyat.code_p=@p0 ", Trim(t2.Text))
        If dt.Rows.Count > 0 Then
            ' Column values are copied by name into the controls. c1 receives the stored Vasile as
            ' text rather than by index.
            t2.Text = Trim(dt.Rows(0).Item("code_p").ToString.Trim())
            t3.Text = Trim(dt.Rows(0).Item("Name").ToString.Trim())
            t4.Text = Trim(dt.Rows(0).Item("DateH").ToString.Trim())
            t5.Text = Trim(dt.Rows(0).Item("DateR").ToString.Trim())
            t6.Text = Trim(dt.Rows(0).Item("DateB").ToString.Trim())
            t7.Text = Trim(dt.Rows(0).Item("ModateBeytote").ToString.Trim())
            t8.Text = Trim(dt.Rows(0).Item("ModateBedonBeytote").ToString.Trim())
            t9.Text = Trim(dt.Rows(0).Item("name_shahr").ToString.Trim())
            t10.Text = Trim(dt.Rows(0).Item("HazineSafar").ToString.Trim())
            c1.Text = Trim(dt.Rows(0).Item("Vasile").ToString.Trim())
            code_keshvar = Val(dt.Rows(0).Item("code_keshvar_Mahahe").ToString.Trim())
            code_ostan = Val(dt.Rows(0).Item("code_ostan_Mahahe").ToString.Trim())
            code_shahr = Val(dt.Rows(0).Item("code_shahr_Mahahe").ToString.Trim())
            code_estakhdam = Val(dt.Rows(0).Item("code_estakhdam").ToString.Trim())
            ' t1 stays enabled in browse state, which lets DataGridView1_CurrentCellChanged keep
            ' reloading as the user moves through the grid.
            t1.Enabled = True
            t2.Enabled = False
            t4.Enabled = False
            t5.Enabled = False
            t6.Enabled = False
            t7.Enabled = False
            t8.Enabled = False
            t9.Enabled = False
            t10.Enabled = False
            c1.Enabled = False
            SaveToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = True
            NewToolStripButton.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripButton4.Enabled = True
            PrintToolStripButton.Enabled = True
            ToolStripButton1.Enabled = True


            ' Kept so that editToolStripButton can refuse records that already have a value above
            ' 0 here.
            SandM = Val(dt.Rows(0).Item("SandM").ToString)
        Else
            ' Entry state: printing is off because no trip is loaded, while the other report, new
            ' and filter buttons stay available.
            PrintToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            t1.Enabled = True
            t2.Enabled = True
            t4.Enabled = True
            t5.Enabled = True
            t6.Enabled = True
            t7.Enabled = True
            t8.Enabled = True
            t9.Enabled = True
            t10.Enabled = True
            c1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripButton4.Enabled = True
            SandM = 0
            code_estakhdam = 0
            t2.Clear()
            t3.Clear()
            t4.Clear()
            t5.Clear()
            t6.Clear()
            t7.Clear()
            t8.Clear()
            t9.Clear()
            t10.Clear()
            ' Selecting index 0 puts c1 back on the only choice for which HezineSafar computes a
            ' travel cost.
            c1.SelectedIndex = 0
            code_keshvar = 0
            code_ostan = 0
            code_shahr = 0

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database and returns the form to an empty entry state. The filter
    ''' row is emptied first and the data source detached, each inside Try so a grid without those
    ''' cells or bindings does not stop the reload. The grid is read-only, because editing happens
    ''' only in the text boxes.
    ''' </summary>
    Sub Reset()
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
            DataGridView1.FilterRow.Cells(10).Value = ""
        Catch ex As Exception

        End Try
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Dim dt As New DataTable
        Dim str As String
        ' Only trips whose DateH text lies between shoro and payan inclusive are listed. The
        ' estekhdam column is the first noe_estekhdam found in p_estekhdam for the trip's own
        ' code_estakhdam.
        str = "SELECT  ( select top(1) noe_estekhdam from p_estekhdam where code_estekhdam=p_M_Mamoriyat.code_estakhdam  ) as estekhdam ,  p_M_Mamoriyat. MabBaBeytote,p_M_Mamoriyat.MabBedonBeytote,   p_M_Mamoriyat.Id, p_M_Mamoriyat.code_p, p_M_Mamoriyat.code_estakhdam, p_etlate_persnel.name_p +' ' +  p_etlate_persnel.family_p as Name, p_M_Mamoriyat.DateH,   p_M_Mamoriyat.DateR, p_M_Mamoriyat.DateB, p_M_Mamoriyat.ModateBeytote, p_M_Mamoriyat.ModateBedonBeytote, p_M_Mamoriyat.code_keshvar_Mahahe,    p_M_Mamoriyat.code_ostan_Mahahe, p_M_Mamoriyat.code_shahr_Mahahe, p_M_Mamoriyat.Vasile, p_M_Mamoriyat.HazineSafar, p_shahr_show.name_shahr FROM            p_M_Mamoriyat INNER JOIN  p_shahr_show ON p_M_Mamoriyat.code_keshvar_Mahahe = p_shahr_show.code_keshvar AND p_M_Mamoriyat.code_ostan_Mahahe = p_shahr_show.code_ostan AND     p_M_Mamoriyat.code_shahr_Mahahe = p_shahr_show.code_shahr INNER JOIN  p_etlate_persnel ON p_M_Mamoriyat.code_p = p_etlate_persnel.code_p where p_M_Mamoriyat.DateH>='" & shoro & "' and  p_M_Mamoriyat.DateH<='" & payan & "'  "
        ' F1_Frm_FilterMamoriyat.s is appended right after the WHERE clause and before ORDER BY.
        ' It must therefore be empty or a condition that continues the WHERE, such as one
        ' beginning with "and".
        str = str & F1_Frm_FilterMamoriyat.s & "  order by  p_etlate_persnel.code_p  "
        dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)


        DataGridView1.DataSource = dt

        ' Maps grid columns 0-13 by position. ToolStripButton1_Click, PrintToolStripButton_Click
        ' and DataGridView1_CurrentCellChanged read cells by these same indexes: 0 Id, 1 code_p, 2
        ' Name, 3 DateH, 6 and 7 the durations, 10 HazineSafar, 11 and 12 the computed allowances.
        DataGridView1.RootTable.Columns(0).DataMember = "Id"
        DataGridView1.RootTable.Columns(1).DataMember = "code_p"
        DataGridView1.RootTable.Columns(2).DataMember = "Name"
        DataGridView1.RootTable.Columns(3).DataMember = "DateH"
        DataGridView1.RootTable.Columns(4).DataMember = "DateR"
        DataGridView1.RootTable.Columns(5).DataMember = "DateB"
        DataGridView1.RootTable.Columns(6).DataMember = "ModateBeytote"
        DataGridView1.RootTable.Columns(7).DataMember = "ModateBedonBeytote"
        DataGridView1.RootTable.Columns(8).DataMember = "name_shahr"
        DataGridView1.RootTable.Columns(9).DataMember = "Vasile"
        DataGridView1.RootTable.Columns(10).DataMember = "HazineSafar"
        DataGridView1.RootTable.Columns(11).DataMember = "MabBaBeytote"
        DataGridView1.RootTable.Columns(12).DataMember = "MabBedonBeytote"
        DataGridView1.RootTable.Columns(13).DataMember = "estekhdam"
        ' Writing a space before clearing guarantees that TextChanged fires even when the box is
        ' already empty. With t1 blank, t20_TextChanged searches for Id 0 and drops the form into
        ' the entry state.
        t1.Text = " "
        t1.Clear()
        t20.Text = " "
        t20.Clear()

        Me.t1.Focus()
        ' Called only after the query above has already used F1_Frm_FilterMamoriyat.s.
        F1_Frm_FilterMamoriyat.Reset()
    End Sub
    ''' <summary>
    ''' A disabled t1 means editToolStripButton has put the form in edit mode, so closing is
    ''' cancelled until the record is saved or reset. Otherwise the set_data codes captured on Load
    ''' are restored and setSalmali is called with modPublic.DateSalentekhabi.
    ''' </summary>
    Private Sub F_Frm_Ev_AhkamMaMoriyat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If t1.Enabled = False Then

            e.Cancel = True
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Me.t2.Focus()
        Else
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(modPublic.DateSalentekhabi)

        End If
    End Sub

    ''' <summary>
    ''' Enter goes to t1. F1 opens Form_Tarif_Deh_a only while the delete button is disabled, which
    ''' is the browse state, and the grid is rebuilt afterwards.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        If (e.KeyCode = Keys.F1) And deleteToolStripButton.Enabled = False Then
            Form_Tarif_Deh_a.ShowDialog()
            Reset()
        End If
    End Sub

    ''' <summary>
    ''' Captures the set_data codes, copies TDeh from the main form's toolbar text box, and reads
    ''' the financial-year bounds for set_data.id_salmali. shoro and payan are blanked first so that
    ''' a missing year leaves them empty, which save then rejects.
    ''' </summary>
    Private Sub F_Frm_Ev_AhkamMaMoriyat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        Dim Tbl2 As New DataTable
        shoro = ""
        payan = ""
        Tbl2 = objDbfunctions.FunQry("select shoro,payan from p_sal_mali where code='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If Tbl2.Rows.Count > 0 Then
            shoro = Trim(Tbl2.Rows(0).Item(0).ToString)
            payan = Trim(Tbl2.Rows(0).Item(1).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Runs after Load, so shoro and payan are already set when Reset builds the first grid query.
    ''' </summary>
    Private Sub F_Frm_Ev_AhkamMaMoriyat_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Reset()
    End Sub

    Private Function QryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim tbl As New DataTable
        Using cmd As New SqlCommand(sql, ClsFunction.setcon())
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Using da As New SqlDataAdapter(cmd)
                da.Fill(tbl)
            End Using
        End Using
        Return tbl
    End Function

    ''' <summary>
    ''' Runs only when the save button is enabled, so it follows the same state rules as the
    ''' toolbar. Checks run in order and stop at the first failure, moving focus to the offending
    ''' field: a person is chosen, three valid dates, return not before departure, a nonzero
    ''' duration, a destination, a known financial year with DateH inside it, and no overlap with
    ''' other trips. After confirmation it computes both allowances and inserts or updates.
    ''' </summary>
    Private Sub save()
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If t3.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t2.Focus()
            Exit Sub
        End If

        If IsDate(shamsi_to_miliadi.tabdil(t4.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ حکم را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t4.Focus()
            Exit Sub
        End If


        If IsDate(shamsi_to_miliadi.tabdil(t5.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ رفت را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t5.Focus()
            Exit Sub
        End If
        If IsDate(shamsi_to_miliadi.tabdil(t6.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ برگشت را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t6.Focus()
            Exit Sub
        End If
        ' Dates are compared as text, so the order holds when both are written in the same
        ' zero-padded layout.
        If t6.Text.Trim < t5.Text.Trim Then
            Pmsgbox.ShowMessage(1, "تاریخ برگشت کوچکتر از تاریخ رفت وارد شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t6.Focus()
            Exit Sub
        End If
        ' Val reads blank or non-numeric text as 0, so at least one of the two durations must hold
        ' a nonzero number.
        If Val(t7.Text) = 0 And Val(t8.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا مدت را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t7.Focus()
            Exit Sub
        End If


        If t9.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا محل را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t9.Focus()
            Exit Sub
        End If
        ' An empty shoro means Load found no p_sal_mali row for set_data.id_salmali.
        If shoro = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t4.Focus()
            Exit Sub
        End If

        ' Inclusive text comparison against the bounds loaded on Load, the same range that Reset
        ' uses to list trips.
        If t4.Text < shoro Or t4.Text > payan Then
            Pmsgbox.ShowMessage(1, "تاریخ حکم در محدوده سال مالی انتخابی نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t4.Focus()
            Exit Sub
        End If
        Dim dt As New DataTable
        Dim dt_Tarikh As New DataTable
        Dim id As Integer = Val(t1.Text)
        ' Looks for another trip of the same person, excluding the current Id, whose DateR..DateB
        ' interval meets the new @p1..@p2. The three OR branches match an old trip that ends
        ' inside the new one, one that starts inside it, or one that covers it. With day numbers,
        ' an old trip 10-20 against a new 15-25 hits the first branch, and shared end days count
        ' as overlap.
        dt_Tarikh = QryTable("select DateR from p_M_Mamoriyat where id<> '" & Val(t1.Text) & "' and   code_p = @p0  and ((DateR <= @p1 and DateB<=@p2 and DateB>=@p1) or (DateR>=@p1 and DateR<=@p2)or(DateR<=@p1 and DateB>=@p2)) ", Trim(t2.Text), Trim(t5.Text), Trim(t6.Text))
        If dt_Tarikh.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ ماموریت در محدوده ماموریت های قبلی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t5.Focus()
            Exit Sub
        End If

        If (Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.No) Then
            Exit Sub
        End If
        ' A new trip takes max(Id)+1. On an empty table max returns NULL, ToString gives "", and
        ' Val gives 0, so the first Id is 1. Any exception from reading the result also falls back
        ' to 1.
        If id = 0 Then


            dt = objDbfunctions.FunQry("select max(Id) from p_M_Mamoriyat ", ClsFunction.DataType.DataTable)
            Try
                id = Val(dt.Rows(0).Item(0).ToString) + 1
            Catch ex As Exception
                id = 1
            End Try

        End If
        Dim dt1 As New DataTable
        ' An existing row with this Id for this person decides between UPDATE and INSERT. An
        ' edited trip whose t2 was changed therefore becomes a new row under the same Id.
        dt = QryTable("select Id from p_M_Mamoriyat where id='" & id & "'  and code_p=@p0 ", Trim(t2.Text))

        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            cmd.CommandText = "insert into p_M_Mamoriyat(Id, code_p, code_estakhdam, DateH, DateR, DateB, ModateBeytote, ModateBedonBeytote, code_keshvar_Mahahe, code_ostan_Mahahe, code_shahr_Mahahe, Vasile, HazineSafar,MabBaBeytote,MabBedonBeytote)values(@Id, @code_p, @code_estakhdam, @DateH, @DateR, @DateB, @ModateBeytote, @ModateBedonBeytote, @code_keshvar_Mahahe, @code_ostan_Mahahe, @code_shahr_Mahahe, @Vasile, @HazineSafar,@MabBaBeytote,@MabBedonBeytote)"
            cmd.Parameters.AddWithValue("@Id", id)
        Else
            cmd.CommandText = " update p_M_Mamoriyat set   code_p=@code_p, code_estakhdam=@code_estakhdam, DateH=@DateH, DateR=@DateR, DateB=@DateB, ModateBeytote=@ModateBeytote, ModateBedonBeytote=@ModateBedonBeytote, code_keshvar_Mahahe=@code_keshvar_Mahahe, code_ostan_Mahahe=@code_ostan_Mahahe, code_shahr_Mahahe=@code_shahr_Mahahe, Vasile=@Vasile, HazineSafar=@HazineSafar,MabBaBeytote=@MabBaBeytote,MabBedonBeytote=@MabBedonBeytote where   id=@Id  and code_p=@code_p    "
            cmd.Parameters.AddWithValue("@Id", id)
        End If
        cmd.Parameters.AddWithValue("@code_p", Trim(t2.Text))
        cmd.Parameters.AddWithValue("@code_estakhdam", code_estakhdam)
        cmd.Parameters.AddWithValue("@DateH", Trim(t4.Text))
        cmd.Parameters.AddWithValue("@DateR", Trim(t5.Text))
        cmd.Parameters.AddWithValue("@DateB", Trim(t6.Text))
        cmd.Parameters.AddWithValue("@ModateBeytote", Val(t7.Text))
        cmd.Parameters.AddWithValue("@ModateBedonBeytote", Val(t8.Text))

        cmd.Parameters.AddWithValue("@code_keshvar_Mahahe", code_keshvar)
        cmd.Parameters.AddWithValue("@code_ostan_Mahahe", code_ostan)
        cmd.Parameters.AddWithValue("@code_shahr_Mahahe", code_shahr)
        cmd.Parameters.AddWithValue("@Vasile", c1.Text.Trim)
        ' Both the Latin comma and the Arabic comma are stripped before Val. Val stops at the
        ' first character it cannot read, so "1,250,000" would otherwise be stored as 1 instead of
        ' 1250000.
        cmd.Parameters.AddWithValue("@HazineSafar", Val(t10.Text.Replace(",", "").Replace("،", "")))

        ' The allowance formulas and decree lookups are keyed on the departure date in t5, using
        ' the same character positions as HezineSafar.
        Dim yy As Integer = Val(Mid(Trim(t5.Text), 1, 4))
        Dim mh As Integer = Val(Mid(Trim(t5.Text), 6, 2))
        Dim MH1 As Double = 0
        Dim dt_Hogogh_Makan_M0_A As New DataTable
        ' MH1 is the sum of all positive mablag amounts for the person in one decree. That decree
        ' is the highest-olaviat one whose name_hokm is of the literal type, and its execution and
        ' issue dates must fall on or before day 31 of the departure month. Its date_atabar must
        ' be on or after day 1 of that month, or empty. No matching decree leaves MH1 at 0, and
        ' the value later replaces the token "MH1" in both formulas.
        dt_Hogogh_Makan_M0_A = QryTable(" SELECT sum(mablag) from p_Ev_Ahkam_Hogog   where  mablag>0 and code_p=@p0 and sh_hokm in ( select top(1) sh_hokm from p_Ev_Ahkam_Moshakhasat   where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(code_estakhdam) & "'  and  date_ejra<='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/31'  and date_sodor <='" & yy & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/31' and (  date_atabar >='" & yy & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' or date_atabar='' or date_atabar is null )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p=@p0    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY olaviat DESC )    ", Trim(t2.Text))
        If dt_Hogogh_Makan_M0_A.Rows.Count > 0 Then
            MH1 = Val(dt_Hogogh_Makan_M0_A.Rows(0).Item(0).ToString)
        End If
        ' The with-overnight allowance is computed only when t7 holds a positive number.
        ' Otherwise, or when no formula row exists, 0 is stored.
        If Val(t7.Text) > 0 Then

            Dim tblebarat_mohasebat_Makan As New DataTable
            ' Same formula selection as in HezineSafar, keyed on a different literal benefit name.
            tblebarat_mohasebat_Makan = objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_mazaya=N'ماموریت با بیتوته'      and code_khososiat in( SELECT   top(1)     dbo.p_av_mazaya_khososiat.code_makhfi FROM            dbo.p_av_moarefi_mazaya RIGHT OUTER JOIN dbo.p_av_mazaya_khososiat ON dbo.p_av_moarefi_mazaya.code_dy = dbo.p_av_mazaya_khososiat.code_dy AND dbo.p_av_moarefi_mazaya.code_da = dbo.p_av_mazaya_khososiat.code_da AND  dbo.p_av_moarefi_mazaya.code_b = dbo.p_av_mazaya_khososiat.code_b AND dbo.p_av_moarefi_mazaya.code_sh = dbo.p_av_mazaya_khososiat.code_sh AND   dbo.p_av_moarefi_mazaya.code_a = dbo.p_av_mazaya_khososiat.code_a AND dbo.p_av_moarefi_mazaya.name_mazaya = dbo.p_av_mazaya_khososiat.name_mazaya where dbo.p_av_mazaya_khososiat.code_makhfi  IN(SELECT  max(code_makhfi)      FROM         dbo.p_av_mazaya_khososiat AS a     WHERE         a.name_mazaya = dbo.p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = dbo.p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & yy & " or  (a.sale_ejra= " & yy & "  and    a.mahe_ejra<=" & mh & " )) AND (a.sale_sodor < " & yy & " OR (a.sale_sodor =  " & yy & " AND a.mahe_sodor <=" & mh & ")and code_a= dbo.p_av_moarefi_mazaya.code_a and code_sh= dbo.p_av_moarefi_mazaya.code_sh and code_b= dbo.p_av_moarefi_mazaya.code_b and code_da= dbo.p_av_moarefi_mazaya.code_da and code_dy= dbo.p_av_moarefi_mazaya.code_dy)  ) and dbo.p_av_mazaya_khososiat.geyre_faal='0' and dbo.p_av_mazaya_khososiat.sabt='1' and (dbo.p_av_mazaya_khososiat.sal_etabar>" & yy & " or  dbo.p_av_mazaya_khososiat.sal_etabar='0' or  dbo.p_av_mazaya_khososiat.sal_etabar is null  or  (dbo.p_av_mazaya_khososiat.sal_etabar= " & yy & "  and    dbo.p_av_mazaya_khososiat.mah_etabar>=" & mh & " )) and  dbo.p_av_mazaya_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and dbo.p_av_mazaya_khososiat.code_a='" & set_data.code_a & "'  and dbo.p_av_mazaya_khososiat.code_sh='" & set_data.code_sh & "' and dbo.p_av_mazaya_khososiat.code_b='" & set_data.code_b & "' and dbo.p_av_mazaya_khososiat.code_da='" & set_data.code_da & "' and dbo.p_av_mazaya_khososiat.code_dy='" & set_data.code_dy & "'   and  dbo.p_av_mazaya_khososiat.name_mazaya=N'ماموریت با بیتوته'   ORDER BY dbo.p_av_moarefi_mazaya.sort,sale_sodor DESC, mahe_sodor DESC   ) ", ClsFunction.DataType.DataTable)

            If tblebarat_mohasebat_Makan.Rows.Count > 0 Then


                Dim tabl_eb_moshakhasat As New DataTable
                ' Checks that a qualifying decree exists, using day 1 of the month for every bound
                ' rather than day 31. When it returns nothing, no substitution is done and
                ' MabBaBeytote stays empty before evaluation.
                tabl_eb_moshakhasat = QryTable(" select sh_hokm from p_Ev_Ahkam_Moshakhasat   where name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق') and   code_estakhdam='" & Val(code_estakhdam) & "'  and  date_ejra<='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01'  and date_sodor <='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' and (  date_atabar >='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' or date_atabar='' or date_atabar is null )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p=@p0    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY olaviat DESC  ", Trim(t2.Text))

                Dim Hogogh_Makan As Integer = 0
                Dim MH_M0_A As Integer = 0
                Dim name_Makan As String = ""
                Dim ebarat_mohasebat_Makan_M0_A As String = ""

                Dim MabBaBeytote As String = ""

                If tabl_eb_moshakhasat.Rows.Count > 0 Then

                    Dim dt_Hogogh As New DataTable
                    Dim dt_Mazaya_Moarefi_M0_A As New DataTable


                    MabBaBeytote = Trim(tblebarat_mohasebat_Makan.Rows(0).Item(0).ToString.Trim())
                    ' The day count from t7 replaces karkard12 and karkard115, and "~" is removed.
                    ' For example, "karkard12*X" with t7 = 3 becomes "3*X".
                    MabBaBeytote = MabBaBeytote.Replace("karkard12", Val(t7.Text).ToString.Trim()).Replace("~", "").Replace("karkard115", Val(t7.Text).ToString.Trim())

                    ' Every benefit definition, in olaviat order, supplies a token (parameter) and
                    ' a benefit name. Each token found in the formula is replaced by the person's
                    ' amount for that benefit. Because Replace works on substrings, a token
                    ' contained inside a longer token is also replaced within it.
                    dt_Mazaya_Moarefi_M0_A = objDbfunctions.FunQry("select parameter,name_mazaya  from p_av_moarefi_mazaya     ORDER BY olaviat DESC       ", ClsFunction.DataType.DataTable)
                    If dt_Mazaya_Moarefi_M0_A.Rows.Count > 0 Then
                        For i_Mazaya_Moarefi_M0_A As Integer = 0 To dt_Mazaya_Moarefi_M0_A.Rows.Count - 1
                            name_Makan = Trim(dt_Mazaya_Moarefi_M0_A.Rows(i_Mazaya_Moarefi_M0_A).Item(0).ToString)
                            Dim dt_Hogogh_Makan_M0_A1 As New DataTable
                            ' @p1 is the benefit name (Item 1) and @p0 the person. The decree is
                            ' chosen exactly as in the MH1 query.
                            dt_Hogogh_Makan_M0_A1 = QryTable("select mablag,name_mazaya  from p_Ev_Ahkam_Hogog  where name_mazaya=@p1 and  mablag>0 and code_p=@p0 and sh_hokm in ( select top(1) sh_hokm from p_Ev_Ahkam_Moshakhasat   where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(code_estakhdam) & "'  and  date_ejra<='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/31'  and date_sodor <='" & yy & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/31' and (  date_atabar >='" & yy & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' or date_atabar='' or date_atabar is null )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p=@p0    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY olaviat DESC )  ", Trim(t2.Text), Trim(dt_Mazaya_Moarefi_M0_A.Rows(i_Mazaya_Moarefi_M0_A).Item(1).ToString))
                            Hogogh_Makan = 0
                            If dt_Hogogh_Makan_M0_A1.Rows.Count > 0 Then
                                ' Only the first row is used, and assigning the Double from Val to
                                ' an Integer rounds away any fractional part. A benefit the person
                                ' does not have substitutes 0.
                                Hogogh_Makan = Val(dt_Hogogh_Makan_M0_A1.Rows(0).Item(0).ToString)
                            End If
                            Try
                                ' String.Replace throws when the token is empty, and the Catch
                                ' skips such definitions instead of aborting the save.
                                MabBaBeytote = MabBaBeytote.Replace(name_Makan, Val(Hogogh_Makan).ToString.Trim())
                            Catch ex As Exception

                            End Try
                        Next

                    End If

                End If
                Try
                    ' After MH1 is inserted, the text is evaluated. For example, "MH1/30*3" with
                    ' MH1 = 9000000 gives 900000. Any evaluation error stores 0 instead of failing
                    ' the save.
                    MabBaBeytote = Val(Evaluator.EvalToString(MabBaBeytote.Replace("MH1", CStr(MH1))))
                Catch ex As Exception
                    MabBaBeytote = 0
                End Try

                cmd.Parameters.AddWithValue("@MabBaBeytote", MabBaBeytote)

            Else

                cmd.Parameters.AddWithValue("@MabBaBeytote", 0)

            End If
        Else

            cmd.Parameters.AddWithValue("@MabBaBeytote", 0)
        End If

        ' Mirrors the block above for the without-overnight allowance, driven by t8 and the other
        ' literal benefit name.
        If Val(t8.Text) > 0 Then

            Dim tblebarat_mohasebat_Makan As New DataTable
            tblebarat_mohasebat_Makan = objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_mazaya=N'ماموریت بدون بیتوته'      and code_khososiat in( SELECT   top(1)     dbo.p_av_mazaya_khososiat.code_makhfi FROM            dbo.p_av_moarefi_mazaya RIGHT OUTER JOIN dbo.p_av_mazaya_khososiat ON dbo.p_av_moarefi_mazaya.code_dy = dbo.p_av_mazaya_khososiat.code_dy AND dbo.p_av_moarefi_mazaya.code_da = dbo.p_av_mazaya_khososiat.code_da AND  dbo.p_av_moarefi_mazaya.code_b = dbo.p_av_mazaya_khososiat.code_b AND dbo.p_av_moarefi_mazaya.code_sh = dbo.p_av_mazaya_khososiat.code_sh AND   dbo.p_av_moarefi_mazaya.code_a = dbo.p_av_mazaya_khososiat.code_a AND dbo.p_av_moarefi_mazaya.name_mazaya = dbo.p_av_mazaya_khososiat.name_mazaya where dbo.p_av_mazaya_khososiat.code_makhfi  IN(SELECT  max(code_makhfi)      FROM         dbo.p_av_mazaya_khososiat AS a     WHERE         a.name_mazaya = dbo.p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = dbo.p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & yy & " or  (a.sale_ejra= " & yy & "  and    a.mahe_ejra<=" & mh & " )) AND (a.sale_sodor < " & yy & " OR (a.sale_sodor =  " & yy & " AND a.mahe_sodor <=" & mh & ")and code_a= dbo.p_av_moarefi_mazaya.code_a and code_sh= dbo.p_av_moarefi_mazaya.code_sh and code_b= dbo.p_av_moarefi_mazaya.code_b and code_da= dbo.p_av_moarefi_mazaya.code_da and code_dy= dbo.p_av_moarefi_mazaya.code_dy)  ) and dbo.p_av_mazaya_khososiat.geyre_faal='0' and dbo.p_av_mazaya_khososiat.sabt='1' and (dbo.p_av_mazaya_khososiat.sal_etabar>" & yy & " or  dbo.p_av_mazaya_khososiat.sal_etabar='0' or  dbo.p_av_mazaya_khososiat.sal_etabar is null  or  (dbo.p_av_mazaya_khososiat.sal_etabar= " & yy & "  and    dbo.p_av_mazaya_khososiat.mah_etabar>=" & mh & " )) and  dbo.p_av_mazaya_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and dbo.p_av_mazaya_khososiat.code_a='" & set_data.code_a & "'  and dbo.p_av_mazaya_khososiat.code_sh='" & set_data.code_sh & "' and dbo.p_av_mazaya_khososiat.code_b='" & set_data.code_b & "' and dbo.p_av_mazaya_khososiat.code_da='" & set_data.code_da & "' and dbo.p_av_mazaya_khososiat.code_dy='" & set_data.code_dy & "'   and  dbo.p_av_mazaya_khososiat.name_mazaya=N'ماموریت بدون بیتوته'   ORDER BY dbo.p_av_moarefi_mazaya.sort,sale_sodor DESC, mahe_sodor DESC   ) ", ClsFunction.DataType.DataTable)

            If tblebarat_mohasebat_Makan.Rows.Count > 0 Then


                Dim tabl_eb_moshakhasat As New DataTable
                tabl_eb_moshakhasat = QryTable(" select sh_hokm from p_Ev_Ahkam_Moshakhasat   where name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق') and   code_estakhdam='" & Val(code_estakhdam) & "'  and  date_ejra<='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01'  and date_sodor <='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' and (  date_atabar >='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' or date_atabar='' or date_atabar is null )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p=@p0    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY olaviat DESC  ", Trim(t2.Text))

                Dim Hogogh_Makan As Integer = 0
                Dim MH_M0_A As Integer = 0
                Dim name_Makan As String = ""
                Dim ebarat_mohasebat_Makan_M0_A As String = ""

                Dim MabBedonBeytote As String = ""

                If tabl_eb_moshakhasat.Rows.Count > 0 Then

                    Dim dt_Hogogh As New DataTable
                    Dim dt_Mazaya_Moarefi_M0_A As New DataTable


                    MabBedonBeytote = Trim(tblebarat_mohasebat_Makan.Rows(0).Item(0).ToString.Trim())
                    ' The day count from t8 replaces karkard13 and karkard116, the tokens of this
                    ' formula.
                    MabBedonBeytote = MabBedonBeytote.Replace("karkard13", Val(t8.Text).ToString.Trim()).Replace("~", "").Replace("karkard116", Val(t8.Text).ToString.Trim())

                    dt_Mazaya_Moarefi_M0_A = objDbfunctions.FunQry("select parameter,name_mazaya  from p_av_moarefi_mazaya  ORDER BY olaviat DESC   ", ClsFunction.DataType.DataTable)
                    If dt_Mazaya_Moarefi_M0_A.Rows.Count > 0 Then
                        For i_Mazaya_Moarefi_M0_A As Integer = 0 To dt_Mazaya_Moarefi_M0_A.Rows.Count - 1
                            name_Makan = Trim(dt_Mazaya_Moarefi_M0_A.Rows(i_Mazaya_Moarefi_M0_A).Item(0).ToString)
                            Dim dt_Hogogh_Makan_M0_A1 As New DataTable
                            dt_Hogogh_Makan_M0_A1 = QryTable("select mablag,name_mazaya  from p_Ev_Ahkam_Hogog  where name_mazaya=@p1 and  mablag>0 and code_p=@p0 and sh_hokm in ( select top(1) sh_hokm from p_Ev_Ahkam_Moshakhasat   where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(code_estakhdam) & "'  and  date_ejra<='" & yy.ToString.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/31'  and date_sodor <='" & yy & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/31' and (  date_atabar >='" & yy & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(mh)) & "/01' or date_atabar='' or date_atabar is null )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p=@p0    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY olaviat DESC )  ", Trim(t2.Text), Trim(dt_Mazaya_Moarefi_M0_A.Rows(i_Mazaya_Moarefi_M0_A).Item(1).ToString))
                            Hogogh_Makan = 0
                            If dt_Hogogh_Makan_M0_A1.Rows.Count > 0 Then
                                Hogogh_Makan = Val(dt_Hogogh_Makan_M0_A1.Rows(0).Item(0).ToString)
                            End If
                            Try
                                ' Replace is again wrapped so that an empty token is skipped.
                                MabBedonBeytote = MabBedonBeytote.Replace(name_Makan, Val(Hogogh_Makan).ToString.Trim())
                            Catch ex As Exception

                            End Try
                        Next

                    End If

                End If
                Try
                    ' Same MH1 substitution and fallback to 0 as for the with-overnight amount.
                    MabBedonBeytote = Val(Evaluator.EvalToString(MabBedonBeytote.Replace("MH1", CStr(MH1))))
                Catch ex As Exception
                    MabBedonBeytote = 0
                End Try

                cmd.Parameters.AddWithValue("@MabBedonBeytote", MabBedonBeytote)
            Else

                cmd.Parameters.AddWithValue("@MabBedonBeytote", 0)
            End If
        Else

            cmd.Parameters.AddWithValue("@MabBedonBeytote", 0)
        End If

        ' All parameters are added before this single statement runs, whichever branch set the
        ' command text. Reset then reloads the grid so the saved trip appears.
        cmd.ExecuteNonQuery()
        Call Reset()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        save()
    End Sub

    ''' <summary>
    ''' Trips with SandM above 0 cannot be unlocked. After confirmation, edit mode disables t1,
    ''' which blocks grid reloads and closing. It also disables new, filter and both report buttons,
    ''' leaving save and delete as the ways out.
    ''' </summary>
    Private Sub editToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        If SandM > 0 Then
            Pmsgbox.ShowMessage(1, "برای اطلاعات فوق سند ماموریت ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        If (Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.No) Then
            Exit Sub
        End If
        t1.Enabled = False
        t2.Enabled = True
        t4.Enabled = True
        t5.Enabled = True
        t6.Enabled = True
        t7.Enabled = True
        t8.Enabled = True
        t9.Enabled = True
        t10.Enabled = True
        c1.Enabled = True
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        ToolStripButton3.Enabled = False
        ToolStripButton4.Enabled = False
        t2.Focus()
        PrintToolStripButton.Enabled = False
        ToolStripButton1.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs only when the delete button is enabled. Comparing the Double from Val with Nothing
    ''' compares against 0, so a blank or non-numeric Id stops here. The DELETE matches on Id alone
    ''' and is followed by Reset.
    ''' </summary>
    Private Sub Delete()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Val(t1.Text) = Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا َشماره حکم مورد نظر را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        If (Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.No) Then
            Exit Sub
        End If

        objDbfunctions.FunQry("delete from p_M_Mamoriyat where id='" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
        Call Reset()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        Delete()
    End Sub

    ''' <summary>
    ''' Reset clears the fields and returns the form to the entry state, which is how a new trip is
    ''' started.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Reset()
    End Sub


    ''' <summary>
    ''' Ignored in edit mode so that moving in the grid cannot overwrite unsaved edits. t1 and t2
    ''' are filled before t20 because t20_TextChanged reads them, and t20 is cleared first so the
    ''' same Id still raises TextChanged. The empty Catch covers the case where there is no current
    ''' row.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        Try
            If t1.Enabled = False Then
                Exit Sub
            End If

            t20.Clear()
            t2.Clear()
            t1.Clear()
            t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            t2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            t20.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds the summary report MamoriyatRiz from the rows currently in the grid rather than from
    ''' a fresh query.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim rpt As New MamoriyatRiz
        rep_set.seting(rpt)
        Dim dt_Moshakhasat As New DataTable
        Dim dt_shomare As New DataTable
        Dim shomare_hesab As String = ""
        ' The Id '-1000' query supplies the column layout of the report table. The columns R, Name
        ' and ShHesab exist only to be filled from the grid.
        dt_Moshakhasat = objDbfunctions.FunQry("select ModateBeytote,ModateBedonBeytote,HazineSafar,MabBaBeytote,MabBedonBeytote,'0' as R,'' as Name,'' as ShHesab from p_M_Mamoriyat where id='-1000' ", ClsFunction.DataType.DataTable)

        If DataGridView1.RowCount > 0 Then
            For i As Integer = 0 To DataGridView1.RowCount - 1

                shomare_hesab = ""
                ' Finds the person's most recent p_ep_Bank account whose tarikh_ejra is on or
                ' before the trip's DateH (grid cell 3). It stays empty when none is found.
                dt_shomare = objDbfunctions.FunQry("select top(1) shomare_hesab from p_ep_Bank where code_p='" & DataGridView1.GetRows(i).Cells(1).Value.ToString.Trim() & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and tarikh_ejra<='" & DataGridView1.GetRows(i).Cells(3).Value.ToString.Trim() & "' ORDER BY tarikh_ejra DESC ", ClsFunction.DataType.DataTable)
                If dt_shomare.Rows.Count > 0 Then
                    shomare_hesab = dt_shomare.Rows(0).Item(0).ToString.Trim()
                End If
                ' Values are added by position in the SELECT column order: the two durations,
                ' HazineSafar, the two allowances, the running row number i+1, the Name, and the
                ' account number.
                dt_Moshakhasat.Rows.Add(Val(DataGridView1.GetRows(i).Cells(6).Value.ToString), Val(DataGridView1.GetRows(i).Cells(7).Value.ToString), Val(DataGridView1.GetRows(i).Cells(10).Value.ToString), Val(DataGridView1.GetRows(i).Cells(11).Value.ToString), Val(DataGridView1.GetRows(i).Cells(12).Value.ToString), i + 1, Trim(DataGridView1.GetRows(i).Cells(2).Value.ToString), shomare_hesab)

            Next
        End If
        rpt.SetDataSource(dt_Moshakhasat)
        rpt.SetParameterValue("shercat", set_data.name_shercat)
        rpt.SetParameterValue("name2", "")
        rpt.SetParameterValue("name3", "")
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints the MamoriyatKh report for the person in t2, limited to the Ids of grid rows
    ''' belonging to that person. For example, matching rows with Ids 4 and 9 give " and (
    ''' {p_M_Mamoriyat.Id}=4 or {p_M_Mamoriyat.Id}=9 ) ". With no matching rows, the formula filters
    ''' only on code_p.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        Dim rpt As New MamoriyatKh
        rep_set.seting(rpt)

        Dim filter_Radifshoro As String = ""
        If DataGridView1.RowCount > 0 Then
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If (DataGridView1.GetRows(i).Cells(1).Value.ToString.Trim()) = t2.Text.Trim() Then
                    If filter_Radifshoro = "" Then
                        filter_Radifshoro = "  {p_M_Mamoriyat.Id}=" & Val(DataGridView1.GetRows(i).Cells(0).Value.ToString.Trim()) & "  "

                    Else
                        filter_Radifshoro = filter_Radifshoro & " or {p_M_Mamoriyat.Id}=" & Val(DataGridView1.GetRows(i).Cells(0).Value.ToString.Trim()) & "  "
                    End If
                End If
            Next
        End If

        If filter_Radifshoro <> "" Then
            filter_Radifshoro = " and (" & filter_Radifshoro & ") "
        End If
        rpt.SetParameterValue("shercat", set_data.name_shercat)
        rpt.SetParameterValue("name", t3.Text)
        rpt.SetParameterValue("name3", "")
        rpt.RecordSelectionFormula = " {p_M_Mamoriyat.code_p}='" & Trim(Me.t2.Text) & "' " & filter_Radifshoro
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only opens the filter dialog. The grid picks up F1_Frm_FilterMamoriyat.s the next time Reset
    ''' runs.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        F1_Frm_FilterMamoriyat.ShowDialog()

    End Sub

    ''' <summary>
    ''' The filter is reset before the grid reloads, so the query is built with whatever s that
    ''' reset leaves.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        F1_Frm_FilterMamoriyat.Reset()
        Reset()
    End Sub

End Class
