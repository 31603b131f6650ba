' Handles events of a tabbed form that works through a chain of account codes kept in shared form
' fields (code_g, code_k, code_m, code_t, code_t2), with deeper codes edited on later tabs. Load
' checks access, clears those fields and the tab state, and loads the fiscal-year codes into
' dtSal. The combo filter sets s_gfal, reloads the current tab's grid and proposes the next code
' as the stored maximum plus one. Other handlers pass the current code chain to child dialogs,
' size TextBoxX14 by tab and group, and refill the two choice lists before a tab change.
Option Compare Text
Imports calriro.modPublic
Imports calriro.Win.PostBlock
Imports calriro.Win.multiplex
Imports DevComponents.DotNetBar


Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form


    ' The ceiling box (Sagf) the designer makes as TextboxX_fensaro1, under its other name (New joins them).
    Friend WithEvents TextboxX_chekad1 As Global.calriro.fensaroTexbox.TextboxX_fensaro


    ''' <summary>
    ''' Rebuilds s_gfal from the selection: index 0 or 1 adds a g_fahal condition, and any other
    ''' index leaves it empty, so no filter is applied. Only the three named tabs reload their grid
    ''' and propose a code.
    ''' </summary>
    Private Sub ComboBoxEx2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx2.SelectedIndexChanged
        s_gfal = ""
        If ComboBoxEx2.SelectedIndex = 0 Then s_gfal = " and g_fahal <> '1' "
        If ComboBoxEx2.SelectedIndex = 1 Then s_gfal = " and g_fahal = '1' "
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            db_moein_show()
            ' Proposes the next code_m under the current code_g and code_k, limited to this fiscal
            ' year and the set_data unit codes. For example, a maximum of 4 puts 5 in TextBoxX1,
            ' and Val turns a non-numeric result into 0, which puts 1 there.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        End If

        If TabControl1.SelectedTab.Name = "TabItem5" Then
            db_tafsli_show()
            ' Uses the same scope as the code_m query with code_m added, so code_t is counted only
            ' under its parent chain.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        End If

        If TabControl1.SelectedTab.Name = "TabItem22" Then
            db_tafsli2_show()
            ' Also filters on code_t, so code_t2 is numbered separately under each code_t.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
    End Sub

    Private Sub Form_tarif_hasab_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TestShow returning False closes the form without running any of the setup in the Else
        ' branch.
        If set_data.TestShow("اطلاعات پایه", "تعریف سرفصل") = False Then
            Me.Close()


        Else

            Try
                ' The empty Catch swallows any error here, for example dtab having no rows, so the
                ' form stays open in that case. Code 110 is never closed by this check.
                If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item(6) = False And Val(set_data.code) <> 110 Then
                    Me.Close()
                End If
            Catch
            End Try

            Form_Tanzimat1.setCoding()

            Dim s4 As String = ""
            ' Applies only for that one company name. The codes are compared as text, so '9'
            ' passes because it sorts after '12'.
            If set_data.name_shercat = "سازمان نمونه" Then s4 = " and (code>'12'  or code='" & set_data.id_salmali & "') "

            noe = 0
            TabControl1.SelectedTab = TabItem1
            Dim dtt As New DataTable
            ' When any shercat row has CodingYekta '0', s_sal keeps only years that start on or
            ' after the first day of set_data.salmali.
            dtt = objDbfunctions.FunQry_sys("select CodingYekta from  shercat where CodingYekta ='0' ", ClsFunction.DataType.DataTable)
            Dim s_sal As String = ""
            If dtt.Rows.Count > 0 Then
                s_sal = " and code in  (select code from sal_mali where shoro>='" & set_data.salmali & "/01/01'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) "
            End If
            ' dtSal combines the unit filter with the optional s4 and s_sal clauses and is built
            ' once per load.
            dtSal = objDbfunctions.FunQry("select code from sal_mali where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s4 & s_sal, ClsFunction.DataType.DataTable)
            TextBoxX1.MaxLength = 2
            TextBoxX6.MaxLength = 2
            ' Zeroes the parent codes before the reset routines run, so no earlier selection leaks
            ' into the new session.
            code_g = 0
            code_h = 0
            code_k = 0
            code_m = 0
            code_t = 0
            s1 = ""
            s2 = ""
            reset_k()
            reset_kol()
            reset_moein()
            reset_tafsili()
            reset_tafsili2()
            reset_groh()
            LabelX8.Visible = False
            ComboBoxEx3.Visible = False
            LabelX12.Visible = False
            TextboxX_chekad1.Visible = False
            TextBoxX2.Enabled = False
            ComboBoxEx3.Enabled = False
            CheckBoxX7.Enabled = False
            ' TabItem1 is selected just above, so the first branch applies whenever that tab's
            ' Name is TabItem1.
            If TabControl1.SelectedTab.Name = "TabItem1" Or TabControl1.SelectedTab.Name = "TabItem2" Then
                ButtonX4.Visible = False
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            Else
                ButtonX4.Visible = True
                ' TextBoxX14 appears only when NoeMali is not 4 and NoeVorod is not 1.
                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 Then
                    LabelX11.Visible = True
                    TextBoxX14.Visible = True

                Else
                    LabelX11.Visible = False
                    TextBoxX14.Visible = False

                End If
            End If
            CheckBox1.Checked = False
            Address.Visible = False
        End If
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click


        ' On TabItem5 the typed value becomes code_t and code_t2 is cleared, so the chain passed
        ' to code_hasab stops at that level.
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            code_t = Val(TextBoxX1.Text)
            code_t2 = 0
        End If

        ' On TabItem22, code_t keeps its earlier value and only code_t2 takes the typed code.
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            code_t2 = Val(TextBoxX1.Text)
        End If

        ' The button caption decides which of the two dialogs receives the composed code and
        ' TextBoxX2's text. Both are shown modally.
        If ButtonX2.Text = "مشخصات بانک" Then
            Form_tarif_hasab_Bank1.t1.Text = Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2))
            Form_tarif_hasab_Bank1.t2.Text = Trim(TextBoxX2.Text)
            Form_tarif_hasab_Bank1.ShowDialog()
        Else
            Form_tarif_hasab_Kala.t1.Text = Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2))
            Form_tarif_hasab_Kala.t2.Text = Trim(TextBoxX2.Text)
            Form_tarif_hasab_Kala.ShowDialog()
        End If
    End Sub

    Private Sub TextBoxX11_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX11.TextChanged

    End Sub

    Private Sub TextBoxX14_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX14.TextChanged

    End Sub

    Private Sub Form_tarif_hasab_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        CheckBox1.Visible = False

    End Sub

    ''' <summary>
    ''' The tab index decides which level takes the typed TextBoxX1 value. Shallower levels come
    ''' from the fields and deeper ones are zero. For example, at index 3 with code_m = 2 and "7"
    ''' typed, m = 2 and t1 = 7. At any other index, Form_AddressAll keeps whatever values it
    ''' already held.
    ''' </summary>
    Private Sub Address_Click(sender As Object, e As EventArgs) Handles Address.Click
        If TabControl1.SelectedTabIndex = 2 Then
            Form_AddressAll.g = code_g
            Form_AddressAll.k = code_k
            Form_AddressAll.m = Val(TextBoxX1.Text)
            Form_AddressAll.t1 = 0
            Form_AddressAll.t2 = 0
            Form_AddressAll.v1 = 0
            Form_AddressAll.v2 = 0
        End If
        If TabControl1.SelectedTabIndex = 3 Then
            Form_AddressAll.g = code_g
            Form_AddressAll.k = code_k
            Form_AddressAll.m = code_m
            Form_AddressAll.t1 = Val(TextBoxX1.Text)
            Form_AddressAll.t2 = 0
            Form_AddressAll.v1 = 0
            Form_AddressAll.v2 = 0
        End If
        If TabControl1.SelectedTabIndex = 4 Then
            Form_AddressAll.g = code_g
            Form_AddressAll.k = code_k
            Form_AddressAll.m = code_m
            Form_AddressAll.t1 = code_t
            Form_AddressAll.t2 = Val(TextBoxX1.Text)
            Form_AddressAll.v1 = 0
            Form_AddressAll.v2 = 0
        End If

        Form_AddressAll.ShowDialog()
    End Sub

    Private Sub TextBoxX14_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxX14.KeyUp
        ' The length rules apply only from year 1399, and only for NoeMali 1, or NoeMali 0 with
        ' SystemB. Otherwise MaxLength is left as it was.
        If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB)) Then
            ' At index 1, group 8 is split on the typed TextBoxX1 value rather than code_k. Groups
            ' other than 7 and 8 leave MaxLength unchanged.
            If TabControl1.SelectedTabIndex = 1 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And Val(TextBoxX1.Text) < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And Val(TextBoxX1.Text) > 3 Then
                    TextBoxX14.MaxLength = 1
                End If
            End If
            If TabControl1.SelectedTabIndex = 2 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                ' For group 8 the limit depends on code_k and the tab. With code_k = 5 it is 3 at
                ' index 2, 5 at index 3 and 12 at index 4, and with code_k below 4 it is 6.
                If code_g = 8 And code_k < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k > 3 Then
                    TextBoxX14.MaxLength = 3
                End If
            End If
            If TabControl1.SelectedTabIndex = 3 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k > 3 Then
                    TextBoxX14.MaxLength = 5
                End If
            End If
            If TabControl1.SelectedTabIndex = 4 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k > 3 Then
                    TextBoxX14.MaxLength = 12
                End If
            End If


        End If

    End Sub

    Private Sub TabControl1_SelectedTabChanging(sender As Object, e As TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        Try
            ' The first cell of the grid's current row chooses which set of items goes into the
            ' lists. If there is no current row, the exception is swallowed and the lists keep
            ' their previous items.
            If DataGridView1.CurrentRow.Cells(0).Value = 8 Then
                LabelX13.Text = "نوع اعتبار"
                ' Each list is cleared before it is filled, so repeated tab changes do not
                ' duplicate the items.
                ComboBoxEx4.Items.Clear()
                ComboBoxEx4.Items.Add("هزینه ای")
                ComboBoxEx4.Items.Add("تملک دارایی های سرمایه ای")
                ComboBoxEx4.Items.Add("تملک دارایی های مالی")

                LabelX14.Text = "نوع مصرف"
                ComboBoxEx5.Items.Clear()
                ComboBoxEx5.Items.Add("عمومی")
                ComboBoxEx5.Items.Add("اختصاصی")
            Else
                LabelX13.Text = "نوع درآمد"
                ComboBoxEx4.Items.Clear()
                ComboBoxEx4.Items.Add("عمومی")
                ComboBoxEx4.Items.Add("اختصاصی")

                LabelX14.Text = "نوع مصرف"
                ComboBoxEx5.Items.Clear()
                ComboBoxEx5.Items.Add("هزینه ای")
                ComboBoxEx5.Items.Add("تملکی")

                ComboBoxEx5.Items.Add("هردو")


            End If

        Catch ex As Exception

        End Try


        ' These choices are shown only when the new tab is not the first, for groups 7 and 8 when
        ' sal99 is set.
        ' Nothing here hides them again.
        If TabControl1.Tabs.IndexOf(e.NewTab) <> 0 Then
            If sal99 And (code_g = 7 Or code_g = 8) Then
                LabelX13.Visible = True
                ComboBoxEx4.Visible = True
                LabelX14.Visible = True
                ComboBoxEx5.Visible = True
            End If

        End If
    End Sub

End Class
