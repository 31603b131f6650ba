' Handles the keyboard flow through the last group of insurance inputs on this form and decides,
' in set_sabt, whether the record can be edited and what the form starts with. The key handlers
' move focus on Up, Enter and Down. When a required value is blank they show an error and either
' open the F1_Frm_Sazeman picker or keep focus on the box. set_sabt reads the record's sabt and
' flag columns. A saved or flagged record has its inputs locked. An unsaved one has its text boxes
' enabled per checkbox. When no record row exists, the form is filled from p_estekhdamShow or from
' defaults.
Imports calriro.DataChek
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up and Enter/Down are checked in separate If blocks, but a single key code can match only
    ''' one of them. F1 opens the picker without any check.
    ''' </summary>
    Private Sub t16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t16.KeyDown
        If e.KeyCode = Keys.Up Then
            c5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The blank check is on t17, not t16. In set_sabt, t17 receives the
            ' name_shobe_bimedana column, so this tests whether a branch has been filled in.
            If Trim(t17.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه دانا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' frm_name is the tag passed to the shared picker before it opens modally. The t19
                ' handler passes a different tag, code_sazman_bimealborz, for its own group.
                F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedana"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                ' After the picker closes, focus returns here so the user can press Enter again
                ' and retry the t17 check.
                t16.Focus()
            Else
                t18.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedana"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' t18 must be non-blank before focus moves on to c6. Otherwise the error is shown and focus
    ''' stays in t18.
    ''' </summary>
    Private Sub t18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t18.KeyDown
        If e.KeyCode = Keys.Up Then
            Co1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t18.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t18.Focus()
            Else
                c6.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors t16_KeyDown for the c6 group. t20, which set_sabt fills from name_shobe_bimealborz,
    ''' must be non-blank before focus moves to t21.
    ''' </summary>
    Private Sub t19_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t19.KeyDown
        If e.KeyCode = Keys.Up Then
            t18.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t20.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه البرز را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_Sazeman.frm_name = "code_sazman_bimealborz"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                t19.Focus()
            Else
                t21.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "code_sazman_bimealborz"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' This is the last input in the tab chain. A non-blank t21 sends focus out of the inputs and
    ''' onto the navigator's ToolStripButton4.
    ''' </summary>
    Private Sub t21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t21.KeyDown
        If e.KeyCode = Keys.Up Then
            Co2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t21.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t21.Focus()
            Else
                ' ActiveControl is set to the navigator first so that Select on its button
                ' actually takes keyboard focus.
                Me.ActiveControl = BindingNavigator1
                ToolStripButton4.Select()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Puts the form into one of three states for the current sh_hokm within the set_data scope:
    ''' locked, editable, or new. The new state is seeded from an existing p_estekhdamShow row or
    ''' from defaults.
    ''' </summary>
    Private Sub set_sabt()
        Dim ta1, ta2, ta3 As New DataTable
        ' sh_hokm has its single quotes doubled before it is placed in the literal. For example,
        ' ab'c becomes ab''c, which SQL reads back as ab'c.
        ta1 = objDbfunctions.FunQry("select sabt, flag from p_Ev_Ahkam_Sayer_show where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If ta1.Rows.Count > 0 Then
            ' If either sabt or flag is True, the record is treated as final. Every input and
            ' ToolStripButton4/5 are disabled, and only ToolStripButton2 stays enabled.
            If ta1.Rows(0)(0) = True Or ta1.Rows(0)(1) = True Then
                c1.Enabled = False
                c2.Enabled = False
                c3.Enabled = False
                c4.Enabled = False
                c5.Enabled = False
                c6.Enabled = False
                CheckBx1.Enabled = False
                t3.Enabled = False
                t5.Enabled = False
                t7.Enabled = False
                t9.Enabled = False
                t10.Enabled = False
                t12.Enabled = False
                t13.Enabled = False
                t15.Enabled = False
                t16.Enabled = False
                t18.Enabled = False
                t19.Enabled = False
                t21.Enabled = False
                ToolStripButton4.Enabled = False
                ToolStripButton5.Enabled = False
                ToolStripButton2.Enabled = True
                Co1.Enabled = False
                Co2.Enabled = False
                Co3.Enabled = False
            Else
                c1.Enabled = True
                c2.Enabled = True
                c3.Enabled = True
                c4.Enabled = True
                c5.Enabled = True
                c6.Enabled = True
                CheckBx1.Enabled = True
                ' Each checkbox gates its own pair of text boxes. c5 and c6 also gate Co1 and Co2.
                ' Co3 is not changed in this branch.
                If c1.Checked = True Then
                    t3.Enabled = True
                    t5.Enabled = True
                Else
                    t3.Enabled = False
                    t5.Enabled = False
                End If
                If c2.Checked = True Then
                    t7.Enabled = True
                    t9.Enabled = True
                Else
                    t7.Enabled = False
                    t9.Enabled = False
                End If
                If c3.Checked = True Then
                    t10.Enabled = True
                    t12.Enabled = True
                Else
                    t10.Enabled = False
                    t12.Enabled = False
                End If
                If c4.Checked = True Then
                    t13.Enabled = True
                    t15.Enabled = True
                Else
                    t13.Enabled = False
                    t15.Enabled = False
                End If
                If c5.Checked = True Then
                    t16.Enabled = True
                    t18.Enabled = True
                    Co1.Enabled = True
                Else
                    t16.Enabled = False
                    t18.Enabled = False
                    Co1.Enabled = False
                End If
                If c6.Checked = True Then
                    t19.Enabled = True
                    t21.Enabled = True
                    Co2.Enabled = True
                Else
                    t19.Enabled = False
                    t21.Enabled = False
                    Co2.Enabled = False
                End If

                ' The button states here are the reverse of the locked branch.
                ToolStripButton4.Enabled = True
                ToolStripButton5.Enabled = True
                ToolStripButton2.Enabled = False

            End If
        Else
            ' Every box is set to True before it is set to its final value, so each one passes
            ' through a Checked change whatever it held before. c5 and c6 end up checked, and c1
            ' to c4 unchecked.
            c1.Checked = True
            c2.Checked = True
            c3.Checked = True
            c4.Checked = True
            c5.Checked = True
            c6.Checked = True
            c1.Checked = False
            c2.Checked = False
            c3.Checked = False
            c4.Checked = False
            c5.Checked = True
            c6.Checked = True
            Co1.Enabled = True
            Co2.Enabled = True
            Co3.Enabled = False
            CheckBx1.Checked = False

            ToolStripButton4.Enabled = True
            ToolStripButton5.Enabled = True
            ToolStripButton2.Enabled = False

            ' ta1 is reused to find the code_estakhdam linked to the person in t1 and this
            ' sh_hokm. Its first row drives the next query.
            ta1 = objDbfunctions.FunQry("select code_estakhdam  from p_Ev_Ahkam_Moshakhasat where code_p='" & Replace(Trim(t1.Text.Trim), "'", "''") & "' and  sh_hokm='" & Replace(sh_hokm, "'", "''") & "' ", ClsFunction.DataType.DataTable)
            ' The reads below depend on the column order in this SELECT. Columns 0 to 24 are read
            ' by position, so inserting or reordering a column shifts every later t-box and
            ' code_sazman value.
            ta2 = objDbfunctions.FunQry("SELECT shomare_parvande, shomare_shobe_daraye, name_shobe_daraye, code_gorohe_maliati, name_gorohe_maliati, code_kargah,   shomare_shobe_taminajtamai, name_shobe_taminajtamai, shomare_bimetaminejtemai, code_bimedarmani, code_shobe_bimedarmani,  name_shobe_bimedarmani, shomare_bimedarmani, code_bimebazneshastagi, shomare_shobe_bimebazneshastagi,  name_shobe_bimebazneshastagi, shomare_bimebazneshastagi, code_bimedana, shomare_shobe_bimedana, name_shobe_bimedana,  shomare_bimedana, code_bimealborz, shomare_shobe_bimealborz, name_shobe_bimealborz, shomare_bimealborz, sabt, flag,chek_taminejtemai, chek_bimedarmani, chek_bimebazneshastagi, chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr,noe_estekhdam from p_estekhdamShow where code_estekhdam='" & Val(ta1.Rows(0)(0).ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' No p_estekhdamShow row exists, so defaults are chosen instead. c1 is checked and t5
            ' is set to 1. Then p_ep_bime_Ejtemai and p_ep_bime_darmani are searched in that
            ' order.
            If ta2.Rows.Count < 1 Then
                c1.Checked = True
                t5.Text = 1
                ta3 = New DataTable
                ta3 = objDbfunctions.FunQry("select code_p from p_ep_bime_Ejtemai where code_p='" & Replace(Trim(t1.Text), "'", "''") & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If ta3.Rows.Count > 0 Then
                    c2.Checked = True
                Else
                    ' This query runs only when the person has no p_ep_bime_Ejtemai row. A person
                    ' found in both tables gets c2 only, not c3 and c4.
                    ta3 = objDbfunctions.FunQry("select code_p from p_ep_bime_darmani where code_p='" & Replace(Trim(t1.Text), "'", "''") & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If ta3.Rows.Count > 0 Then
                        c3.Checked = True
                        c4.Checked = True
                    End If
                End If

            Else
                ' The checkbox columns are read by name, while the data columns are read by
                ' position.
                c1.Checked = ta2.Rows(0)("chek_darayi")
                sh_parvande = Trim(ta2.Rows(0)(0).ToString)
                t3.Text = Trim(ta2.Rows(0)(1).ToString)
                t4.Text = Trim(ta2.Rows(0)(2).ToString)
                t5.Text = Trim(ta2.Rows(0)(3).ToString)
                t6.Text = Trim(ta2.Rows(0)(4).ToString)

                c2.Checked = ta2.Rows(0)("chek_taminejtemai")

                ' From index 5 onward, each insurance group follows the same layout. An
                ' organisation code goes into a field, then branch number, branch name and
                ' insurance number go into three text boxes. For example, indexes 17 to 20 fill
                ' code_sazman_bimedana, t16, t17 and t18.
                code_kargah = Trim(ta2.Rows(0)(5).ToString)
                t7.Text = Trim(ta2.Rows(0)(6).ToString)
                t8.Text = Trim(ta2.Rows(0)(7).ToString)
                t9.Text = Trim(ta2.Rows(0)(8).ToString)
                c3.Checked = ta2.Rows(0)("chek_bimedarmani")
                code_sazman_bimedarmani = Val(ta2.Rows(0)(9).ToString)
                t10.Text = Trim(ta2.Rows(0)(10).ToString)
                t11.Text = Trim(ta2.Rows(0)(11).ToString)
                t12.Text = Trim(ta2.Rows(0)(12).ToString)
                c4.Checked = ta2.Rows(0)("chek_bimebazneshastagi")
                code_sazman_bimebazneshastagi = Val(ta2.Rows(0)(13).ToString)

                t13.Text = Trim(ta2.Rows(0)(14).ToString)
                t14.Text = Trim(ta2.Rows(0)(15).ToString)
                t15.Text = Trim(ta2.Rows(0)(16).ToString)
                c5.Checked = ta2.Rows(0)("chek_takmili")
                code_sazman_bimedana = Val(ta2.Rows(0)(17).ToString)
                t16.Text = Trim(ta2.Rows(0)(18).ToString)
                t17.Text = Trim(ta2.Rows(0)(19).ToString)
                t18.Text = Trim(ta2.Rows(0)(20).ToString)
                ' Val turns the stored text into a number, which becomes the list position. A
                ' stored 2 selects the third item of Co1, so the value must fall within Co1's item
                ' count.
                Co1.SelectedIndex = (Val(ta2.Rows(0)("mafiattakmili").ToString))
                c6.Checked = ta2.Rows(0)("chek_omr")
                code_sazman_bimealborz = Val(ta2.Rows(0)(21).ToString)
                t19.Text = Trim(ta2.Rows(0)(22).ToString)
                t20.Text = Trim(ta2.Rows(0)(23).ToString)
                t21.Text = Trim(ta2.Rows(0)(24).ToString)
                Co2.SelectedIndex = (Val(ta2.Rows(0)("mafiatomr").ToString))
                Dim ta4 As New DataTable
                ' mafiatBaz is read from p_Ev_Ahkam_Sayer, not p_estekhdamShow. Co3 is set only
                ' when that row exists, so otherwise it keeps its current selection.
                ta4 = objDbfunctions.FunQry("select mafiatBaz from p_Ev_Ahkam_Sayer where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'  and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If ta4.Rows.Count > 0 Then
                    Co3.SelectedIndex = (Val(ta4.Rows(0)("mafiatBaz").ToString()))
                End If

            End If

        End If
    End Sub


End Class
