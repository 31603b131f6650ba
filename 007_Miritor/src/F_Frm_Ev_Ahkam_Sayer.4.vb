' Loads and shows one person's insurance, tax-office and workshop details for one order number.
' The form Load event queries the p_Ev_Ahkam_Sayer_show view for the code in t1 and the order
' number sh_hokm, scoped by code_a, code_sh, code_b, code_da and code_dy. If that order has no
' row, the user may copy the row with the highest order number instead. The Shown event then hides
' controls when NoeMali is 4, hides two sibling forms, and locks c2 and c3 when the person's
' latest record is flagged Shagel. Both handlers read and write shared fields such as sh_parvande,
' code_kargah, the code_sazman_* values and Shagel.
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    Private Sub F_Frm_Ev_Ahkam_Sayer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CheckBx1.Visible = True
        Dim dt_sayer As New DataTable
        ' Exact match first: the row stored for this person under the current order number. Quotes
        ' in t1 and sh_hokm are doubled so they stay inside the SQL string literals.
        dt_sayer = objDbfunctions.FunQry("select   " _
                                    & "shomare_parvande, shomare_shobe_daraye, name_shobe_daraye, code_gorohe_maliati, name_gorohe_maliati, code_kargah, " _
                                    & "  shomare_shobe_taminajtamai, name_shobe_taminajtamai, shomare_bimetaminejtemai, code_bimedarmani, code_shobe_bimedarmani, " _
                                    & " name_shobe_bimedarmani, shomare_bimedarmani, code_bimebazneshastagi, shomare_shobe_bimebazneshastagi, " _
                                    & " name_shobe_bimebazneshastagi, shomare_bimebazneshastagi, code_bimedana, shomare_shobe_bimedana, name_shobe_bimedana, " _
                                    & " shomare_bimedana, code_bimealborz, shomare_shobe_bimealborz, name_shobe_bimealborz, shomare_bimealborz, sabt, flag," _
                                    & "chek_taminejtemai, chek_bimedarmani, chek_bimebazneshastagi, chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr" _
                                    & " from p_Ev_Ahkam_Sayer_show where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'  and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' With no row for this order, the fallback reads the row whose sh_hokm equals the highest
        ' sh_hokm stored for the same person and scope.
        If dt_sayer.Rows.Count < 1 Then
            dt_sayer = objDbfunctions.FunQry("select   " _
                                        & "shomare_parvande, shomare_shobe_daraye, name_shobe_daraye, code_gorohe_maliati, name_gorohe_maliati, code_kargah, " _
                                        & "  shomare_shobe_taminajtamai, name_shobe_taminajtamai, shomare_bimetaminejtemai, code_bimedarmani, code_shobe_bimedarmani, " _
                                        & " name_shobe_bimedarmani, shomare_bimedarmani, code_bimebazneshastagi, shomare_shobe_bimebazneshastagi, " _
                                        & " name_shobe_bimebazneshastagi, shomare_bimebazneshastagi, code_bimedana, shomare_shobe_bimedana, name_shobe_bimedana, " _
                                        & " shomare_bimedana, code_bimealborz, shomare_shobe_bimealborz, name_shobe_bimealborz, shomare_bimealborz, sabt, flag," _
                                        & "chek_taminejtemai, chek_bimedarmani, chek_bimebazneshastagi, chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr" _
                                        & " from p_Ev_Ahkam_Sayer_show where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and sh_hokm in (select max(sh_hokm)   from p_Ev_Ahkam_Sayer_show where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", ClsFunction.DataType.DataTable)
            If dt_sayer.Rows.Count > 0 Then
                ' The copy happens only with the user's consent. Answering No empties the table,
                ' so the code below takes the default branch as if nothing had been found.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات از حکم قبلی در صورت وجود کپی شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                    dt_sayer.Rows.Clear()
                End If
            End If
        End If
        If dt_sayer.Rows.Count > 0 Then
            Try


                ' Each checkbox read sits in its own Try. A null or unconvertible flag leaves that
                ' checkbox in its current state, and the remaining fields still load.
                c1.Checked = CBool(dt_sayer.Rows(0)("chek_darayi"))

            Catch ex As Exception

            End Try
            ' These reads use column positions, so they depend on the SELECT list order above. For
            ' example, Item(1) is shomare_shobe_daraye and Item(5) is code_kargah.
            sh_parvande = Trim(dt_sayer.Rows(0).Item(0).ToString)
            t3.Text = Trim(dt_sayer.Rows(0).Item(1).ToString)
            t4.Text = Trim(dt_sayer.Rows(0).Item(2).ToString)
            t5.Text = Trim(dt_sayer.Rows(0).Item(3).ToString)
            t6.Text = Trim(dt_sayer.Rows(0).Item(4).ToString)

            Try


                c2.Checked = CBool(dt_sayer.Rows(0)("chek_taminejtemai"))

            Catch ex As Exception

            End Try

            code_kargah = Trim(dt_sayer.Rows(0).Item(5).ToString)

            Dim kargah = New DataTable
            ' The workshop's number and name come from p_kargah through the code stored in the
            ' row, not from the view.
            kargah = objDbfunctions.FunQry(" select shomare_kargah,name_kargah from p_kargah where code_kargah='" & Replace(code_kargah, "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            Try
                ' With no matching workshop, Rows(0) throws. The Catch then blanks t7 and t8
                ' instead of failing the whole load.
                t7.Text = Trim(kargah.Rows(0).Item(0).ToString)
                t8.Text = Trim(kargah.Rows(0).Item(1).ToString)

            Catch ex As Exception
                t7.Text = ""
                t8.Text = ""

            End Try


            ' Positions 6 and 7 (shomare_shobe_taminajtamai, name_shobe_taminajtamai) are not
            ' shown. t9 takes position 8.
            t9.Text = Trim(dt_sayer.Rows(0).Item(8).ToString)

            Try


                c3.Checked = CBool(dt_sayer.Rows(0)("chek_bimedarmani"))

            Catch ex As Exception

            End Try

            ' Val turns an empty or non-numeric value into 0, so the organisation code becomes 0
            ' rather than raising an error. For example, "3" gives 3 and "" gives 0.
            code_sazman_bimedarmani = CInt(Val(dt_sayer.Rows(0).Item(9).ToString))
            t10.Text = Trim(dt_sayer.Rows(0).Item(10).ToString)
            t11.Text = Trim(dt_sayer.Rows(0).Item(11).ToString)
            t12.Text = Trim(dt_sayer.Rows(0).Item(12).ToString)

            Try


                c4.Checked = CBool(dt_sayer.Rows(0)("chek_bimebazneshastagi"))

            Catch ex As Exception

            End Try
            code_sazman_bimebazneshastagi = CInt(Val(dt_sayer.Rows(0).Item(13).ToString))
            t13.Text = Trim(dt_sayer.Rows(0).Item(14).ToString)
            t14.Text = Trim(dt_sayer.Rows(0).Item(15).ToString)
            t15.Text = Trim(dt_sayer.Rows(0).Item(16).ToString)
            Try


                c5.Checked = CBool(dt_sayer.Rows(0)("chek_takmili"))

            Catch ex As Exception

            End Try

            code_sazman_bimedana = CInt(Val(dt_sayer.Rows(0).Item(17).ToString))

            t16.Text = Trim(dt_sayer.Rows(0).Item(18).ToString)
            t17.Text = Trim(dt_sayer.Rows(0).Item(19).ToString)
            t18.Text = Trim(dt_sayer.Rows(0).Item(20).ToString)

            ' The stored number is used directly as a list position. A stored 2 selects Co1's
            ' third entry, and an empty value selects the first.
            Co1.SelectedIndex = CInt(Val(dt_sayer.Rows(0)("mafiattakmili").ToString))


            Try


                c6.Checked = CBool(dt_sayer.Rows(0)("chek_omr"))

            Catch ex As Exception

            End Try
            code_sazman_bimealborz = CInt(Val(dt_sayer.Rows(0).Item(21).ToString))
            t19.Text = Trim(dt_sayer.Rows(0).Item(22).ToString)

            t20.Text = Trim(dt_sayer.Rows(0).Item(23).ToString)
            t21.Text = Trim(dt_sayer.Rows(0).Item(24).ToString)
            Co2.SelectedIndex = CInt(Val(dt_sayer.Rows(0)("mafiatomr").ToString))


            Dim mafiat = New DataTable
            ' mafiatBaz is read from the base table for the current sh_hokm, not from the view.
            ' After a copy from an earlier order, this lookup usually finds nothing, and Co3 keeps
            ' its existing selection.
            mafiat = objDbfunctions.FunQry("select mafiatBaz from p_Ev_Ahkam_Sayer where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'  and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If mafiat.Rows.Count > 0 Then

                Co3.SelectedIndex = CInt(Val(mafiat.Rows(0)("mafiatBaz").ToString))
            End If
        Else

            ' Defaults for a person with no data. After both passes, c1 to c4 end unchecked, c5
            ' and c6 end checked, and all three combo boxes select their first entry.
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
            Co1.SelectedIndex = 0
            Co2.SelectedIndex = 0
            Co3.SelectedIndex = 0


        End If
        ' set_sabt runs only after every field has been filled from the row or from the defaults.
        set_sabt()
        CheckBx1.Checked = True
        Dim dt_pasandaz As New DataTable
        ' CheckBx1 stays checked only when the current order has a row with Pasandaz set to '1'.
        ' The person code is passed as the @code_p parameter, not spliced into the SQL text.
        dt_pasandaz = objDbfunctions.FunQry_param("select sabt, flag from p_Ev_Ahkam_Sayer where Pasandaz='1' and code_p=@code_p and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", "@code_p", Trim(t1.Text))
        If dt_pasandaz.Rows.Count < 1 Then
            CheckBx1.Checked = False
        End If
    End Sub

    Private Sub F_Frm_Ev_Ahkam_Sayer_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' When NoeMali equals 4, the supplementary health and pension groups (c3, c4 and their
        ' text boxes and labels) are hidden.
        If set_narmafzar.NoeMali = 4 Then
            c4.Visible = False
            t13.Visible = False
            t14.Visible = False
            LabelX5.Visible = False
            t15.Visible = False
            c3.Visible = False
            t10.Visible = False
            t11.Visible = False
            LabelX2.Visible = False
            t12.Visible = False
        End If
        Try
            ' Each sibling form is hidden inside its own Try, so a failure on one does not stop
            ' the other or the rest of this handler.
            F_Frm_Ev_Ahkam_Moshakhasat.Visible = False
        Catch ex As Exception

        End Try
        Try
            F_Frm_Ev_Ahkam_Hogog.Visible = False
        Catch ex As Exception

        End Try


        c1.Focus()
        Dim k9 = New DataTable
        ' Reads the Shagel flag from the person's record with the highest olaviat. The person code
        ' comes from the third cell of the selected row in F_Frm_Ev_Ahkam's grid, not from t1.
        k9 = objDbfunctions.FunQry("SELECT date_estakhdam,Sabege,Shagel FROM p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Replace(Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Replace(Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", ClsFunction.DataType.DataTable)

        ' With no matching record, Shagel is not assigned here and keeps whatever value it already
        ' held.
        If k9.Rows.Count > 0 Then
            Shagel = CBool(k9.Rows(0).Item(2))
        End If

        ' When Shagel is True, c2 and c3 are forced off and disabled, which overrides any values
        ' loaded in the Load event.
        If Shagel = True Then
            c2.Checked = False
            c2.Enabled = False

            c3.Checked = False
            c3.Enabled = False
        End If
    End Sub

End Class
