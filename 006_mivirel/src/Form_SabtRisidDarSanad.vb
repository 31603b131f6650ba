' Lists header rows of g_anbar1 that link through g_anbar2 to Darkhastkharid2 rows with g1 > 0,
' lets the user tick rows in GridEX1, and either registers the ticked rows into a voucher (Sabt)
' or reverses that registration (Bsab). db_show loads the grid and the sum_k total. Sabt joins the
' ticked rows into one WHERE fragment, hands two SELECT texts and header fields to
' calriro.set_data, opens the voucher dialog, and writes the returned code_s back to g_anbar1.
' Bsab deletes the matching sanad2 lines and resets code_s to '0'. The column order that db_show
' fixes is the one every handler reads by index.
Imports Janus.Windows.GridEX
Imports Fensaro
Public Class Form_SabtRisidDarSanad
    ''' <summary>
    ''' Result of the last db_show query and the grid's data source; its sum_k column feeds the
    ''' total box.
    ''' </summary>
    Public dt As New DataTable
    ''' <summary>
    ''' True only while the Shown handler sets the combo's starting index, so
    ''' ComboBox3_SelectedIndexChanged does not reload the grid at that moment.
    ''' </summary>
    Dim lodeaval As Boolean
    ''' <summary>
    ''' l is the row index that both Sabt and Bsab use to walk the grid; each loop also moves
    ''' GridEX1.Row so CurrentRow points at row l.
    ''' </summary>
    Dim l, p As Integer
    ''' <summary>
    ''' Date (cell 2) shared by all ticked rows in Sabt; it stays empty until the first ticked row
    ''' is read, then becomes the voucher date.
    ''' </summary>
    Public DateChek As String
    ''' <summary>
    ''' s holds an extra code_s clause that db_show splices into its WHERE; an empty value lists
    ''' every row.
    ''' </summary>
    Dim s, s1 As String
    ''' <summary>
    ''' Doubles each apostrophe so the value can sit inside a single-quoted SQL literal, e.g. ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Reverses registration for ticked rows that already carry a voucher code. It validates in one
    ''' pass, asks for confirmation, then deletes and resets row by row in a second pass, and
    ''' finally reloads the grid.
    ''' </summary>
    Private Sub Bsab()
        Try
            ' Commits a pending cell edit, such as a checkbox that was just clicked, to the data
            ' source before the rows are read; any failure is ignored.
            GridEX1.UpdateData()
        Catch ex As Exception

        End Try
        If GridEX1.RowCount < 1 Then Exit Sub
        Dim dtcheck = New DataTable
        ' If sanad has any row of noe '1' or '2' for the current codesalmali with code_a, code_sh,
        ' code_b, code_da and code_dy all '0', the method shows an error and reverses nothing.
        dtcheck = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
        If dtcheck.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        Dim b As Boolean = False
        ' Validation pass. A ticked row (cell 6) whose code_s (cell 5) is 0 aborts the whole
        ' operation. b becomes true once any ticked row has code_s > 0. Example: ticked rows with
        ' code_s 12 and 0 abort at the second row, while a ticked 12 beside an unticked 0 goes
        ' ahead. Rows whose cells fail to convert are skipped silently.
        For l = 0 To GridEX1.RowCount - 1
            GridEX1.Row = l
            Try

                If CBool(GridEX1.CurrentRow.Cells(6).Value.ToString) And Val(GridEX1.CurrentRow.Cells(5).Value.ToString.Trim) = 0 Then
                    Pmsgbox.ShowMessage(1, "از ردیف های انتخابی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If CBool(GridEX1.CurrentRow.Cells(6).Value.ToString) And Val(GridEX1.CurrentRow.Cells(5).Value.ToString.Trim) > 0 Then

                    b = True
                End If
            Catch ex As Exception

            End Try

        Next
        If Not b Then
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Answering No leaves every row unchanged; only Yes reaches the deleting pass.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف های انتخابی برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
            Dim sharhe As String
            For l = 0 To GridEX1.RowCount - 1
                GridEX1.Row = l
                Try

                    ' Only ticked rows that have a voucher code are touched. Each row runs in its
                    ' own Try, so a failure on one row does not stop the rows after it.
                    If CBool(GridEX1.CurrentRow.Cells(6).Value.ToString) And Val(GridEX1.CurrentRow.Cells(5).Value.ToString.Trim) > 0 Then
                        ' Cell 0 holds the label that db_show emits for noe 'a'. That label
                        ' selects one text prefix and noe='a' for the update; any other label
                        ' selects the second prefix and noe='b'.
                        If Trim(GridEX1.CurrentRow.Cells(0).Value.ToString) = "انبار" Then
                            ' sharhe is the fixed prefix followed by code_a (cell 8). The delete
                            ' removes only sanad2 rows whose noe_atf equals this text.
                            sharhe = "قبض انبار" & Trim(GridEX1.CurrentRow.Cells(8).Value.ToString)
                            Try
                                ' Form_voroda.con is pointed at databaseName before the sanad2
                                ' delete and at DatabaseNameAnbar before the g_anbar1 update. A
                                ' failed switch is ignored.
                                Form_voroda.con.ChangeDatabase(Fensaro.set_data.databaseName)
                            Catch ex As Exception

                            End Try
                            ' Matches sanad2 lines by sh_atf = code_g (cell 1), code_s = the row's
                            ' voucher code (cell 5), the noe_atf text and the current fiscal year,
                            ' at the all-'0' code level.
                            objDbfunctions.FunQry("  delete from  sanad2  where sh_atf=" & Val(Trim(GridEX1.CurrentRow.Cells(1).Value.ToString.Trim)).ToString & " and  code_s=" & Val(Trim(GridEX1.CurrentRow.Cells(5).Value.ToString.Trim)).ToString & " and  sh_atf='" & SqlText(Trim(GridEX1.CurrentRow.Cells(1).Value.ToString.Trim)) & "' and  " & ClsFunction.toPersianSQL(" noe_atf=N'" & SqlText(sharhe) & "' ") & " and salmali='" & codesalmali & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)


                            Try
                                Form_voroda.con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
                            Catch ex As Exception

                            End Try
                            ' Setting code_s back to '0' marks the header as unregistered, so the
                            ' "not registered" filter lists it again and Sabt accepts it.
                            objDbfunctions.FunQry(" update g_anbar1 set code_s='0' where noe='a' and  code_g='" & SqlText(Trim(GridEX1.CurrentRow.Cells(1).Value.ToString.Trim)) & "' and salmali='" & codesalmali & "'  and code_a='" & SqlText(Trim(GridEX1.CurrentRow.Cells(8).Value.ToString.Trim)) & "'  ", ClsFunction.DataType.DataTable)
                        Else
                            sharhe = "قبض اموال" & Trim(GridEX1.CurrentRow.Cells(8).Value.ToString)
                            Try
                                Form_voroda.con.ChangeDatabase(Fensaro.set_data.databaseName)
                            Catch ex As Exception

                            End Try
                            objDbfunctions.FunQry("  delete from  sanad2  where sh_atf=" & Val(Trim(GridEX1.CurrentRow.Cells(1).Value.ToString.Trim)).ToString & " and  code_s=" & Val(Trim(GridEX1.CurrentRow.Cells(5).Value.ToString.Trim)).ToString & " and  sh_atf='" & SqlText(Trim(GridEX1.CurrentRow.Cells(1).Value.ToString.Trim)) & "' and  " & ClsFunction.toPersianSQL(" noe_atf=N'" & SqlText(sharhe) & "' ") & " and salmali='" & codesalmali & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
                            Try
                                Form_voroda.con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
                            Catch ex As Exception

                            End Try
                            ' Same reset as the first branch, but for the noe 'b' header with this
                            ' code_g and code_a.
                            objDbfunctions.FunQry(" update g_anbar1 set code_s='0' where noe='b' and  code_g='" & SqlText(Trim(GridEX1.CurrentRow.Cells(1).Value.ToString.Trim)) & "' and salmali='" & codesalmali & "'  and code_a='" & SqlText(Trim(GridEX1.CurrentRow.Cells(8).Value.ToString.Trim)) & "'  ", ClsFunction.DataType.DataTable)
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
            ' Reloads the grid so the reset code_s values and the total are shown.
            bar()
        End If
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Bsab()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Re-formats the total with thousands separators and moves the caret to the end. Example:
    ''' 1234567 becomes 1,234,567. Setting Text raises this event again, and it formats the same
    ''' digits a second time. An empty box exits at once, and a total of 0 formats to an empty
    ''' string.
    ''' </summary>
    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        If Replace(TextBoxX7.Text, ",", "") = "" Then Exit Sub
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    ''' <summary>
    ''' Loads the grid. Noef turns noe 'a' into one label and every other value into the other, and
    ''' entakhab supplies an unticked checkbox column. The join to anbar supplies the name. Rows are
    ''' limited to codesalmali plus the clause in s, and to headers having a g_anbar2 line whose
    ''' code_gKh, rKh, code_g_k and code_m_k match a Darkhastkharid2 row with g1 &gt; 0. Rows are
    ''' sorted by noe, code_a and code_g.
    ''' </summary>
    Public Sub db_show()
        Dim sql_p As String = ""
        sql_p = "SELECT     case when      dbo.g_anbar1.noe ='a' then N'انبار'  else N'اموال' end as Noef ,   CAST(0 AS bit) as entakhab, g_anbar1.code_g, g_anbar1.date, g_anbar1.sharh, g_anbar1.sum_k, g_anbar1.code_s, anbar.name, g_anbar1.code_a ,g_anbar1.noe  FROM            g_anbar1 INNER JOIN   anbar ON g_anbar1.salmali = anbar.salmali AND g_anbar1.code_a = anbar.code where  g_anbar1.salmali='" & codesalmali & "' " & s & "   and    g_anbar1.code_g in(select code_g from g_anbar2 where g_anbar1.noe=noe  and g_anbar1.salmali=salmali  and  code_gKh in ( select code_g from   Darkhastkharid2 where   g_anbar2.rKh=r and   g_anbar2.salmali=salmali and g_anbar2.code_g_k=code_g_k and  g_anbar2.code_m_k=code_m_k and g1>0   )  )  order by dbo.g_anbar1.noe,g_anbar1.code_a,g_anbar1.code_g "
        dt = objDbfunctions.FunQry(sql_p, ClsFunction.DataType.DataTable)
        ' Clears the condition and filter-row cells 0–6 so an earlier filter cannot hide the
        ' freshly loaded rows.
        Me.GridEX1.RootTable.FilterCondition = Nothing
        Try
            GridEX1.FilterRow.Cells(0).Value = Nothing
            GridEX1.FilterRow.Cells(1).Value = Nothing
            GridEX1.FilterRow.Cells(2).Value = Nothing
            GridEX1.FilterRow.Cells(3).Value = Nothing
            GridEX1.FilterRow.Cells(4).Value = Nothing
            GridEX1.FilterRow.Cells(5).Value = Nothing
            GridEX1.FilterRow.Cells(6).Value = Nothing

        Catch ex As Exception

        End Try

        Try
            ' Detaches the old source before rebinding. If detaching throws, the method returns
            ' without binding dt or updating the total.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        Me.GridEX1.DataSource = dt
        ' Column positions used elsewhere: 0 label, 1 code_g, 2 date, 5 code_s, 6 tick, 7 name, 8
        ' code_a. Sabt, Bsab and the menu handlers read cells by these indexes, so reordering here
        ' changes what they read.
        GridEX1.RootTable.Columns(0).DataMember = "Noef"
        GridEX1.RootTable.Columns(1).DataMember = "code_g"
        GridEX1.RootTable.Columns(2).DataMember = "date"
        GridEX1.RootTable.Columns(3).DataMember = "sharh"
        GridEX1.RootTable.Columns(4).DataMember = "sum_k"
        GridEX1.RootTable.Columns(5).DataMember = "code_s"
        GridEX1.RootTable.Columns(6).DataMember = "entakhab"
        GridEX1.RootTable.Columns(7).DataMember = "name"
        GridEX1.RootTable.Columns(8).DataMember = "code_a"
        GridEX1.RootTable.Columns(9).DataMember = "noe"
        If GridEX1.RootTable.SortKeys.Count > 0 Then GridEX1.RootTable.SortKeys.Clear()

        ' Total of sum_k over every loaded row. A null becomes "" and then Val gives 0. Example:
        ' 1500 and 2500 give 4000, which is shown as 4,000.
        Dim sume_key As Decimal = 0
        If dt.Rows.Count > 0 Then

            For c As Integer = 0 To dt.Rows.Count - 1

                sume_key += Val(dt.Rows(c)("sum_k").ToString)
            Next
        End If
        Try
            Me.GridEX1.Row = -3

        Catch ex As Exception

        End Try
        ' The Decimal is converted to text on assignment, which triggers the separator formatting
        ' in TextBoxX7_TextChanged.
        Me.TextBoxX7.Text = sume_key
    End Sub
    ''' <summary>
    ''' Unbinds the grid and empties the total when the form closes. If unbinding throws, the total
    ''' is left as it is.
    ''' </summary>
    Private Sub Form_moro_asnad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Me.TextBoxX7.Clear()
    End Sub
    ''' <summary>
    ''' Picks the first filter entry while lodeaval suppresses the reload. The grid starts empty
    ''' until ButtonX2 or a combo change calls db_show.
    ''' </summary>
    Private Sub Form_moro_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lodeaval = True
        s = ""
        Me.ComboBox3.SelectedIndex = 0
        lodeaval = False
        Try
            Me.GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Me.TextBoxX7.Clear()
    End Sub
    ''' <summary>
    ''' Thin wrapper around db_show, used by ButtonX2 and after Bsab.
    ''' </summary>
    Sub bar()
        db_show()
    End Sub
    ''' <summary>
    ''' Opens the voucher window for the current row's code_s. Session values from Fensaro are
    ''' copied into calriro.set_data, the code levels are zeroed, set_code_bank runs, and the form
    ''' is shown modally. A row with code_s 0 only gets an error message.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            If Val(GridEX1.CurrentRow.Cells(5).Value.ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "ردیف فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(GridEX1.CurrentRow.Cells(5).Value.ToString) > 0 Then
                calriro.set_data.NoeDeh = 0
                calriro.set_narmafzar.NoeMali = 1


                calriro.set_narmafzar.system_daryaft = Fensaro.set_narmafzar.system_daryaft
                calriro.set_narmafzar.system_daramad = Fensaro.set_narmafzar.system_daramad
                calriro.set_narmafzar.SystemB = Fensaro.set_narmafzar.SystemB
                calriro.set_data.user_pas = Fensaro.modPublic.user_pas
                calriro.set_data.user_name = Fensaro.modPublic.user_name
                calriro.set_data.user_name_sys = Fensaro.modPublic.user_name_sys
                calriro.set_data.id_shercat = Fensaro.modPublic.id_shercat
                calriro.set_data.DatabaseName = Trim(Fensaro.set_data.databaseName)

                calriro.set_data.name_karbar = "کاربر : "
                calriro.set_data.name_shercat = Fensaro.set_data.name_shercat
                calriro.set_data.code = Val(Fensaro.set_data.IdKarbar)

                calriro.set_data.AllowUpgradesDate = Fensaro.set_data.AllowUpgradesDate
                ' The voucher to display is the row's code_s (cell 5), read through Val.
                calriro.set_data.code_s = Val(GridEX1.CurrentRow.Cells(5).Value.ToString)
                calriro.set_data.id_salmali = codesalmali
                calriro.set_data.code_b = 0
                calriro.set_data.code_a = 0
                calriro.set_data.code_da = 0
                calriro.set_data.code_dy = 0
                calriro.set_data.code_sh = 0
                calriro.set_data.set_code_bank()
                Dim Form_sabt = New calriro.Form_sanad_ha1a()
                Form_sabt.ShowDialog()

                ' Cleared after the dialog closes so the shared calriro.set_data.code_s no longer
                ' holds this row's voucher.
                calriro.set_data.code_s = 0
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        bar()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub
    ''' <summary>
    ''' Registers ticked, unregistered rows that share one date into a voucher. The rows are
    ''' collected into sharh, two SELECT texts are built over them, and the voucher dialog runs on
    ''' them. If a code comes back, that code is stamped onto the headers.
    ''' </summary>
    Private Sub Sabt()
        Try

            GridEX1.UpdateData()
        Catch ex As Exception

        End Try
        If GridEX1.RowCount < 1 Then Exit Sub
        Dim sharh As String = ""
        Dim b As Boolean = False

        ' Reset on every call so a date left from an earlier run cannot block the date check.
        DateChek = ""
        For l = 0 To GridEX1.RowCount - 1
            Try

                GridEX1.Row = l

                ' For each ticked row, a date different from the earlier ticked rows' date aborts
                ' the operation, e.g. ticked dates A, A, B stop at the third row. A row already
                ' holding a code_s > 0 also aborts.
                If CBool(GridEX1.CurrentRow.Cells(6).Value.ToString) Then
                    If GridEX1.CurrentRow.Cells(2).Value.ToString.Trim <> DateChek And DateChek <> "" Then
                        Pmsgbox.ShowMessage(1, "تاریخ ردیف های انتخابی برابر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    DateChek = GridEX1.CurrentRow.Cells(2).Value.ToString.Trim
                    If Val(GridEX1.CurrentRow.Cells(5).Value.ToString) > 0 Then
                        Pmsgbox.ShowMessage(1, "از ردیف های انتخابی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' sharh collects OR-joined predicates, one per ticked row. Example: code_g 15
                    ' with the noe 'a' label and code_g 22 with the other label give
                    ' "(g_anbar2.code_g='15' and noe='a' ) or (g_anbar2.code_g='22' and noe='b'
                    ' )". Val turns code_g into plain number text.
                    If sharh = "" Then
                        If GridEX1.CurrentRow.Cells(0).Value.ToString.Trim = "انبار" Then
                            sharh = "  (g_anbar2.code_g='" & Val(GridEX1.CurrentRow.Cells(1).Value.ToString).ToString & "' and noe='a' )"
                        Else
                            sharh = "   (g_anbar2.code_g='" & Val(GridEX1.CurrentRow.Cells(1).Value.ToString).ToString & "' and noe='b' )"
                        End If
                    Else

                        If GridEX1.CurrentRow.Cells(0).Value.ToString.Trim = "انبار" Then
                            sharh &= " or (g_anbar2.code_g='" & Val(GridEX1.CurrentRow.Cells(1).Value.ToString).ToString & "' and noe='a' )"
                        Else
                            sharh &= " or (g_anbar2.code_g='" & Val(GridEX1.CurrentRow.Cells(1).Value.ToString).ToString & "' and noe='b' )"
                        End If

                    End If
                    b = True
                End If
            Catch ex As Exception

            End Try
        Next


        If Not b Then
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else


            Dim Form_sabt = New calriro.Form_sabt_sanada()
            Dim dtcheck = New DataTable
            ' If sabt_asnad has any row with mande_khals='1', both queries group by noe, code_a,
            ' code_g and the Darkhastkharid2 columns, and sum Mab. Otherwise each g_anbar2 line is
            ' returned with its own Mab.
            dtcheck = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad  where mande_khals='1' ", ClsFunction.DataType.DataTable)

            If dtcheck.Rows.Count > 0 Then


                Dim qury() As String = {" SELECT g_anbar2. noe,   g_anbar2. code_a,    Darkhastkharid2.g1, Darkhastkharid2.k1, Darkhastkharid2.m1, Darkhastkharid2.t11, Darkhastkharid2.t21, Darkhastkharid2.v11, Darkhastkharid2.v21, Darkhastkharid2.g2,  " & _
  "  Darkhastkharid2.k2, Darkhastkharid2.m2, Darkhastkharid2.t12, Darkhastkharid2.t22, Darkhastkharid2.v12, Darkhastkharid2.v22, Darkhastkharid2.g3, Darkhastkharid2.k3,    " & _
  "  Darkhastkharid2.m3, Darkhastkharid2.t13, Darkhastkharid2.t23, Darkhastkharid2.v13, Darkhastkharid2.v23, Darkhastkharid2.g4, Darkhastkharid2.k4, Darkhastkharid2.m4,    " & _
  " Darkhastkharid2.t14, Darkhastkharid2.t24, Darkhastkharid2.v14, Darkhastkharid2.v24, g_anbar2.code_g, g_anbar2.noe,sum(round( g_anbar2.tadad * g_anbar2.mab_v,0 )) as Mab, Darkhastkharid2.m11, Darkhastkharid2.m21, Darkhastkharid2.m31, Darkhastkharid2.m12, Darkhastkharid2.m22, Darkhastkharid2.m32, Darkhastkharid2.m13,  " & _
  "  Darkhastkharid2.m23, Darkhastkharid2.m33, Darkhastkharid2.m14, Darkhastkharid2.m24, Darkhastkharid2.m34  FROM            Darkhastkharid2 INNER JOIN  " & _
  "   g_anbar2 ON Darkhastkharid2.salmali = g_anbar2.salmali AND Darkhastkharid2.code_g = g_anbar2.code_gKh AND Darkhastkharid2.r = g_anbar2.rKh where g_anbar2.salmali='" & codesalmali & "'   and ( " & sharh & " ) group by  g_anbar2. noe,g_anbar2. code_a, g_anbar2. code_g, Darkhastkharid2.g1, Darkhastkharid2.k1, Darkhastkharid2.m1, Darkhastkharid2.t11, Darkhastkharid2.t21, Darkhastkharid2.v11, Darkhastkharid2.v21, Darkhastkharid2.g2,  " & _
    "  Darkhastkharid2.k2, Darkhastkharid2.m2, Darkhastkharid2.t12, Darkhastkharid2.t22, Darkhastkharid2.v12, Darkhastkharid2.v22, Darkhastkharid2.g3, Darkhastkharid2.k3,    " & _
  "  Darkhastkharid2.m3, Darkhastkharid2.t13, Darkhastkharid2.t23, Darkhastkharid2.v13, Darkhastkharid2.v23, Darkhastkharid2.g4, Darkhastkharid2.k4, Darkhastkharid2.m4,    " & _
  " Darkhastkharid2.t14, Darkhastkharid2.t24, Darkhastkharid2.v14, Darkhastkharid2.v24, Darkhastkharid2.m11, Darkhastkharid2.m21, Darkhastkharid2.m31, Darkhastkharid2.m12, Darkhastkharid2.m22, Darkhastkharid2.m32, Darkhastkharid2.m13,  " & _
  "  Darkhastkharid2.m23, Darkhastkharid2.m33, Darkhastkharid2.m14, Darkhastkharid2.m24, Darkhastkharid2.m34 "}
                calriro.set_data.Qury = String.Concat(qury)

                ' Qurybas differs from Qury only in returning 0 for g1, k1, m1, t11, t21, v11,
                ' v21, m11, m21, m31, m12 and m22, and leaving those columns out of the GROUP BY.
                Dim qurybas() As String = {" SELECT g_anbar2. noe,   g_anbar2. code_a,    0 as g1,   0 as k1,   0 as m1,   0 as t11,  0 as t21,   0 as v11,   0 as v21, Darkhastkharid2.g2,  " & _
  "  Darkhastkharid2.k2, Darkhastkharid2.m2, Darkhastkharid2.t12, Darkhastkharid2.t22, Darkhastkharid2.v12, Darkhastkharid2.v22, Darkhastkharid2.g3, Darkhastkharid2.k3,    " & _
  "  Darkhastkharid2.m3, Darkhastkharid2.t13, Darkhastkharid2.t23, Darkhastkharid2.v13, Darkhastkharid2.v23, Darkhastkharid2.g4, Darkhastkharid2.k4, Darkhastkharid2.m4,    " & _
  " Darkhastkharid2.t14, Darkhastkharid2.t24, Darkhastkharid2.v14, Darkhastkharid2.v24, g_anbar2.code_g, g_anbar2.noe,sum(round( g_anbar2.tadad * g_anbar2.mab_v,0 )) as Mab,0 As  m11,0 As m21, 0 As  m31, 0 As m12, 0 As m22, Darkhastkharid2.m32, Darkhastkharid2.m13,  " & _
  "  Darkhastkharid2.m23, Darkhastkharid2.m33, Darkhastkharid2.m14, Darkhastkharid2.m24, Darkhastkharid2.m34  FROM            Darkhastkharid2 INNER JOIN  " & _
  "   g_anbar2 ON Darkhastkharid2.salmali = g_anbar2.salmali AND Darkhastkharid2.code_g = g_anbar2.code_gKh AND Darkhastkharid2.r = g_anbar2.rKh where g_anbar2.salmali='" & codesalmali & "'   and ( " & sharh & " ) group by  g_anbar2. noe,g_anbar2. code_a, g_anbar2. code_g,  Darkhastkharid2.g2,  " & _
  "  Darkhastkharid2.k2, Darkhastkharid2.m2, Darkhastkharid2.t12, Darkhastkharid2.t22, Darkhastkharid2.v12, Darkhastkharid2.v22, Darkhastkharid2.g3, Darkhastkharid2.k3,    " & _
  "  Darkhastkharid2.m3, Darkhastkharid2.t13, Darkhastkharid2.t23, Darkhastkharid2.v13, Darkhastkharid2.v23, Darkhastkharid2.g4, Darkhastkharid2.k4, Darkhastkharid2.m4,    " & _
  " Darkhastkharid2.t14, Darkhastkharid2.t24, Darkhastkharid2.v14, Darkhastkharid2.v24, Darkhastkharid2.m32, Darkhastkharid2.m13,  " & _
  "  Darkhastkharid2.m23, Darkhastkharid2.m33, Darkhastkharid2.m14, Darkhastkharid2.m24, Darkhastkharid2.m34   "}

                calriro.set_data.Qurybas = String.Concat(qurybas)
            Else
                Dim qury() As String = {" SELECT  g_anbar2. noe,  g_anbar2. code_a,    Darkhastkharid2.g1, Darkhastkharid2.k1, Darkhastkharid2.m1, Darkhastkharid2.t11, Darkhastkharid2.t21, Darkhastkharid2.v11, Darkhastkharid2.v21, Darkhastkharid2.g2,  " & _
    "  Darkhastkharid2.k2, Darkhastkharid2.m2, Darkhastkharid2.t12, Darkhastkharid2.t22, Darkhastkharid2.v12, Darkhastkharid2.v22, Darkhastkharid2.g3, Darkhastkharid2.k3,    " & _
    "  Darkhastkharid2.m3, Darkhastkharid2.t13, Darkhastkharid2.t23, Darkhastkharid2.v13, Darkhastkharid2.v23, Darkhastkharid2.g4, Darkhastkharid2.k4, Darkhastkharid2.m4,    " & _
    " Darkhastkharid2.t14, Darkhastkharid2.t24, Darkhastkharid2.v14, Darkhastkharid2.v24, g_anbar2.code_g, g_anbar2.noe,round( g_anbar2.tadad * g_anbar2.mab_v,0 ) as Mab, Darkhastkharid2.m11, Darkhastkharid2.m21, Darkhastkharid2.m31, Darkhastkharid2.m12, Darkhastkharid2.m22, Darkhastkharid2.m32, Darkhastkharid2.m13,  " & _
    "  Darkhastkharid2.m23, Darkhastkharid2.m33, Darkhastkharid2.m14, Darkhastkharid2.m24, Darkhastkharid2.m34  FROM            Darkhastkharid2 INNER JOIN  " & _
    "   g_anbar2 ON Darkhastkharid2.salmali = g_anbar2.salmali AND Darkhastkharid2.code_g = g_anbar2.code_gKh AND Darkhastkharid2.r = g_anbar2.rKh where g_anbar2.salmali='" & codesalmali & "'   and ( " & sharh & " ) "}
                calriro.set_data.Qury = String.Concat(qury)

                ' In this branch Qurybas has the same text as Qury.
                Dim qurybas() As String = {" SELECT  g_anbar2. noe,  g_anbar2. code_a,    Darkhastkharid2.g1, Darkhastkharid2.k1, Darkhastkharid2.m1, Darkhastkharid2.t11, Darkhastkharid2.t21, Darkhastkharid2.v11, Darkhastkharid2.v21, Darkhastkharid2.g2,  " & _
  "  Darkhastkharid2.k2, Darkhastkharid2.m2, Darkhastkharid2.t12, Darkhastkharid2.t22, Darkhastkharid2.v12, Darkhastkharid2.v22, Darkhastkharid2.g3, Darkhastkharid2.k3,    " & _
  "  Darkhastkharid2.m3, Darkhastkharid2.t13, Darkhastkharid2.t23, Darkhastkharid2.v13, Darkhastkharid2.v23, Darkhastkharid2.g4, Darkhastkharid2.k4, Darkhastkharid2.m4,    " & _
  " Darkhastkharid2.t14, Darkhastkharid2.t24, Darkhastkharid2.v14, Darkhastkharid2.v24, g_anbar2.code_g, g_anbar2.noe,round( g_anbar2.tadad * g_anbar2.mab_v,0 ) as Mab, Darkhastkharid2.m11, Darkhastkharid2.m21, Darkhastkharid2.m31, Darkhastkharid2.m12, Darkhastkharid2.m22, Darkhastkharid2.m32, Darkhastkharid2.m13,  " & _
  "  Darkhastkharid2.m23, Darkhastkharid2.m33, Darkhastkharid2.m14, Darkhastkharid2.m24, Darkhastkharid2.m34  FROM            Darkhastkharid2 INNER JOIN  " & _
  "   g_anbar2 ON Darkhastkharid2.salmali = g_anbar2.salmali AND Darkhastkharid2.code_g = g_anbar2.code_gKh AND Darkhastkharid2.r = g_anbar2.rKh where g_anbar2.salmali='" & codesalmali & "'   and ( " & sharh & " ) "}
                calriro.set_data.Qurybas = String.Concat(qurybas)
            End If

            calriro.set_data.id_salmali = codesalmali
            ' The fiscal year's own year, which the voucher window holds the voucher's date to.
            calriro.set_data.salmali = Val(sal)
            calriro.set_data.code_a = 0
            calriro.set_data.code_da = 0
            calriro.set_data.code_dy = 0
            calriro.set_data.code_sh = 0
            calriro.set_data.code_b = 0
            ' "-2" marks that no voucher has been saved. If the dialog still leaves "-2", nothing
            ' is written back.
            calriro.set_data.code_s = "-2"
            calriro.set_data.date_s = DateChek
            calriro.set_data.Shart = ""
            ' The shared date of the ticked rows becomes both date_s and DateSanad for the new
            ' voucher.
            calriro.set_data.DateSanad = DateChek
            Try


                Form_sabt.ShowDialog()

                If calriro.set_data.code_s = "-2" Then Exit Sub


                ' Stamps the returned code on every selected header by reusing sharh with g_anbar2
                ' swapped for g_anbar1. The grid is then reloaded and the marker is restored to
                ' "-2" for the next run.
                objDbfunctions.FunQry(" update g_anbar1 set code_s='" & calriro.set_data.code_s & "' where g_anbar1.salmali='" & codesalmali & "'   and   ( " & sharh.Replace("g_anbar2", "g_anbar1") & " ) ", ClsFunction.DataType.DataTable)
                db_show()
                calriro.set_data.code_s = "-2"
            Catch ex As Exception

            End Try


        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Sabt()
    End Sub

    ''' <summary>
    ''' Shortcut keys: F4 runs Sabt and F8 runs Bsab. F3 has no action.
    ''' </summary>
    Private Sub Form_Kh_moro_Daramad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
        End If
        If e.KeyCode = Keys.F4 Then
            Sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            Bsab()
        End If

    End Sub
    ''' <summary>
    ''' Opens the detail form for the current row. The cell 0 label selects between the two forms,
    ''' and each gets code_a in TextBox7, the name in TextBox8 and code_g in TextBox1 before being
    ''' shown modally.
    ''' </summary>
    Private Sub نمایشدرآمدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشدرآمدToolStripMenuItem.Click
        Try
            If Trim(GridEX1.CurrentRow.Cells(0).Value.ToString) = "انبار" Then

                Form_Gabz_Anbar_riyali1.TextBox7.Text = Trim(GridEX1.CurrentRow.Cells(8).Value.ToString)
                Form_Gabz_Anbar_riyali1.TextBox8.Text = Trim(GridEX1.CurrentRow.Cells(7).Value.ToString)
                Form_Gabz_Anbar_riyali1.TextBox1.Text = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString)

                Form_Gabz_Anbar_riyali1.ShowDialog()
            Else

                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text = Trim(GridEX1.CurrentRow.Cells(8).Value.ToString)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox8.Text = Trim(GridEX1.CurrentRow.Cells(7).Value.ToString)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox1.Text = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString)

                Form_Gabz_Anbar_riyali_amvalSanad1.ShowDialog()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_Kh_moro_Daramad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Index 1 keeps rows with code_s &gt; '0', index 2 keeps rows with code_s = '0', and any other
    ''' index keeps all rows. The grid reloads with that clause in s.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If lodeaval Then Exit Sub
        s = ""
        s1 = ""
        If ComboBox3.SelectedIndex = 1 Then s = " and g_anbar1.code_s>'0'" : s1 = " and g_anbar1.code_s>'0'"
        If ComboBox3.SelectedIndex = 2 Then s = " and g_anbar1.code_s='0'" : s1 = " and g_anbar1.code_s='0'"

        db_show()


    End Sub

    Private Sub نمایشردیفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub
End Class
