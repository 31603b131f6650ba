' Sets up the account-code definition form and reacts to user actions on its tabs. On load it
' reads digit-count settings and the matching fiscal-year list, clears the working code levels and
' hides optional controls. ButtonX2 builds a full account code from the shared code_g, code_k,
' code_m, code_t and code_t2 values and hands it to the bank form. The extra-number box's length
' and the two type lists depend on the fiscal year, NoeMali and code_g. Both of those handlers
' read state that other handlers set.
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form


    Friend WithEvents TextboxX_fensaro1 As fensaro.TextboxX_fensaroAll

    Private Sub Form_tarif_hasab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These defaults apply only when the shercat query returns no rows. Otherwise the first
        ' row replaces each one, and Val turns a blank or non-numeric cell into 0.
        TedadKol = 2
        TedadMoein = 3
        TedadT1 = 3
        TedadT2 = 3
        TedadV2 = 3
        Dim DTT As New DataTable
        DTT = objDbfunctions.FunQry_sys("select TedadKol,TedadMoein,TedadT1,TedadT2,TedadV2 from shercat ", ClsFunction.DataType.DataTable)
        If DTT.Rows.Count > 0 Then


            TedadKol = Val(DTT.Rows(0)(0).ToString)
            TedadMoein = Val(DTT.Rows(0)(1).ToString)
            TedadT1 = Val(DTT.Rows(0)(2).ToString)
            TedadT2 = Val(DTT.Rows(0)(3).ToString)
            TedadV2 = Val(DTT.Rows(0)(4).ToString)
        End If

        Dim STxt As String = ""

        ' This is a string comparison, not a numeric one. For example, '1399' > '12' holds because
        ' '3' > '2', and '11' fails. So a year code such as '11' is kept only when it equals
        ' id_salmali.
        If name_shercat = "شهرداری renrinia" Then
            STxt = " and (code>'12'  or code='" & id_salmali & "') "
        End If

        noe = 0
        TabControl1.SelectedTab = TabItem1

        ' The five organisation codes plus the optional STxt filter decide which fiscal-year codes
        ' end up in dtSal.
        dtSal = objDbfunctions.FunQry("select code from sal_mali where  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  " + STxt, ClsFunction.DataType.DataTable)


        TextBoxX1.MaxLength = 2
        TextBoxX6.MaxLength = 2
        ' The code levels are cleared before the reset routines run, so ButtonX2 and the key
        ' handlers start from zero until the user picks a level.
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

        ' These controls start hidden or disabled, and stay that way until other handlers change
        ' them.
        LabelX8.Visible = False
        ComboBoxEx3.Visible = False
        LabelX12.Visible = False
        TextboxX_fensaro1.Visible = False
        TextBoxX2.Enabled = False
        ComboBoxEx3.Enabled = False
        CheckBoxX7.Enabled = False

        ' TabItem1 was selected just above, so the first branch is normally taken on load. The
        ' else branch shows TextBoxX14 unless NoeMali is 4.
        If TabControl1.SelectedTab.Name = "TabItem1" Or TabControl1.SelectedTab.Name = "TabItem2" Then
            ButtonX4.Visible = False
            LabelX11.Visible = False
            TextBoxX14.Visible = False
        Else
            ButtonX4.Visible = True
            If NoeMali <> 4 Then
                LabelX11.Visible = True
                TextBoxX14.Visible = True
            Else
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If

        End If
        CheckBox1.Checked = False
        Address.Visible = False

    End Sub

    ''' <summary>
    ''' On TabItem5, TextBoxX1 sets the code_t level and code_t2 is zeroed. On TabItem22, only
    ''' code_t2 changes and the earlier code_t is kept. Val reads leading digits, so "12a" gives 12.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click

        If TabControl1.SelectedTab.Name = "TabItem5" Then
            code_t = Val(TextBoxX1.Text)
            code_t2 = 0
        End If
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            code_t2 = Val(TextBoxX1.Text)
        End If
        Form_tarif_hasab_Bank.t1.Text = Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2))
        Form_tarif_hasab_Bank.t2.Text = Trim(TextBoxX2.Text)
        Form_tarif_hasab_Bank.ShowDialog()

    End Sub

    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged

    End Sub

    Private Sub TextBoxX14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX14.TextChanged

    End Sub

    ''' <summary>
    ''' CheckBox1 is hidden whenever the form moves and is never shown again here.
    ''' </summary>
    Private Sub Form_tarif_hasab_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        CheckBox1.Visible = False
    End Sub

    Private Sub Address_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Address.Click

    End Sub

    ''' <summary>
    ''' MaxLength changes only from fiscal year 1399 with NoeMali 1; otherwise the limit set earlier
    ''' stays. Because the handler runs on KeyUp, the new limit applies to the following keystrokes.
    ''' Tab index 1 tests the value typed in TextBoxX1 instead of code_k. For example, with code_g
    ''' 8, tab index 3 and code_k 5, the limit becomes 5. With code_g 7 it is always 6.
    ''' </summary>
    Private Sub TextBoxX14_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX14.KeyUp

        If salsalmali() >= 1399 And NoeMali = 1 Then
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


    ''' <summary>
    ''' The first cell of the current grid row chooses which item set fills the two lists. The value
    ''' 8 gives one set and anything else gives the other. If there is no current row, the exception
    ''' is swallowed and both lists keep their old items.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging

        Try
            If DataGridView1.CurrentRow.Cells(0).Value = 8 Then
                LabelX13.Text = "نوع اعتبار"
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

        ' When the new tab is index 0 the lists are refilled, but their visibility is left as it is.
        If TabControl1.Tabs.IndexOf(e.NewTab) = 0 Then Return
        ' When this test fails, the labels and lists are not hidden here. They keep whatever
        ' visibility they already had.
        If salsalmali() > 1398 And NoeMali = 1 And (code_g = 7 Or code_g = 8) Then
            LabelX13.Visible = True
            ComboBoxEx4.Visible = True

            LabelX14.Visible = True
            ComboBoxEx5.Visible = True

        End If

    End Sub

End Class
