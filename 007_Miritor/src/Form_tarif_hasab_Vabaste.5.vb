' Lets the user delete or save codes in a four-level hierarchy of zirgroh_vabaste rows, with one
' level per tab from TabItem2 to TabItem5, while TabItem1 is routed to del1, sabt1 and reset1
' instead. Every query is scoped by the group code in TextBoxX8 plus the shared code_a, code_sh,
' code_b, code_da and code_dy values. The shared code_m, code_m1 and code_m2 hold the chosen
' parent codes, so a deeper tab relies on the levels above having set them before it deletes or
' searches. Deletion refuses a code that has child rows or appears in sanad2 (and, at the top
' level, in daryaft2 or p_ep_hasab), then asks for confirmation before removing rows from three
' tables. Typing in TextBoxX3 rebuilds the search fragment s1 for the current tab and calls that
' tab's show routine.
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    Friend WithEvents c1 As DevComponents.DotNetBar.Controls.ComboBoxEx

#Region "del"
    Private Sub del2()
        ' An empty or whitespace-only code stops here before any query runs.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد گروه را وارد نمایید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' s1 and k are locals that shadow the form-level s1 used by the search. s1 filters sanad2
        ' on the code_m* columns and k on the matching code_m*d columns; both stay empty if the
        ' tab is none of TabItem2 to TabItem5.
        Dim s1, k As String
        s1 = ""
        k = ""
        ' Top level: the typed code becomes the shared code_m. The fragments require code_m1=0, so
        ' only the row for the top-level code itself is matched in sanad2, not rows from deeper
        ' levels.
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            code_m = Trim(TextBox1.Text)
            s1 = " and code_m1=0 "
            k = " and code_m1d=0 "
            ' Any row under this code_m with code_m1>0 is a child code. One hit is enough to
            ' refuse the deletion, and top(1) stops after it.
            dtab = objDbfunctions.FunQry("SELECT top(1) code_groh from zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and " & _
                                "   code_m='" & code_m & "' and  code_m1>0  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                   ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        ' Second level: assigning code_m1 also changes the shared value that TabItem4 and TabItem5
        ' use as their parent. For a typed 5, s1 becomes " and code_m2=0 and code_m1='5'", which
        ' limits the later sanad2 check to the level-two row itself.
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            code_m1 = Trim(TextBox1.Text)
            s1 = " and code_m2=0   and code_m1='" & code_m1 & "'   "
            k = " and code_m2d=0   and code_m1d='" & code_m1 & "'   "
            ' Rows with code_m2>0 under this code_m and code_m1 are children of the code, and any
            ' of them blocks deletion.
            dtab = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and " & _
                              "   code_m='" & code_m & "'  and   code_m1='" & code_m1 & "' and  code_m2>0  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                    ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        ' Third level: same pattern, pinning code_m1 and code_m2 and requiring code_m3=0 in both
        ' sanad2 fragments.
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            code_m2 = Trim(TextBox1.Text)
            s1 = " and code_m3=0   and code_m1='" & code_m1 & "'   " & _
                "and code_m2='" & code_m2 & "'   "
            k = " and code_m3d=0  and code_m1d='" & code_m1 & "'   " & _
                " and code_m2d='" & code_m2 & "'    "
            ' Children here are rows with code_m3>0 under the same three parent codes.
            dtab = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and " & _
                               "   code_m='" & code_m & "'  and   code_m1='" & code_m1 & "'  and   code_m2='" & code_m2 & "' and  code_m3>0  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                   ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        ' The fourth level is the deepest, so there is no child check; the fragments pin all of
        ' code_m1 to code_m3.
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            code_m3 = Trim(TextBox1.Text)
            s1 = " and code_m3='" & code_m3 & "'   and code_m1='" & code_m1 & "'   " & _
           "and code_m2='" & code_m2 & "'   "
            k = " and code_m3d='" & code_m3 & "'  and code_m1d='" & code_m1 & "'   " & _
               " and code_m2d='" & code_m2 & "'    "
        End If

        ' Existence check: it filters on code_m and the fiscal year sal but not on the deeper
        ' codes, so on tabs 3 to 5 it confirms only that the top-level code exists in that year.
        dtab = objDbfunctions.FunQry("SELECT code_m  from zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and " & _
                            "code_m ='" & code_m & "' and salmali=" & sal & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                               ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " موجود نمی باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        ' Usage check in sanad2 on the code_goroh and code_zirgoroh columns plus the per-tab
        ' fragment s1; any matching row blocks deletion.
        dtab = objDbfunctions.FunQry("SELECT code_goroh  from sanad2  where code_goroh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and code_zirgoroh='" & code_m & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & s1, _
                    ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در سند استفاده شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        ' Only a top-level code is checked against the _d columns of sanad2 (with k), daryaft2 and
        ' p_ep_hasab; deeper levels skip these three checks.
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            dtab = objDbfunctions.FunQry("SELECT code_goroh  from sanad2  where code_goroh_d ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and code_zirgoroh_d='" & code_m & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & k, _
                             ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در دریافت کننده چک استفاده شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If

            dtab = objDbfunctions.FunQry("SELECT code_gv_h_a  from daryaft2  where code_gv_h_a ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and code_zv_h_a='" & code_m & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
                        ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در سیستم دریافت استفاده شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If

            dtab = objDbfunctions.FunQry("SELECT code_gv_h_a  from p_ep_hasab  where code_v1alalhasabh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and code_v2alalhasabh='" & code_m & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
                      ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If

        ' Nothing is deleted unless the user answers Yes; declining leaves the form and the shared
        ' codes as they are.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
            Dim s2 As String = ""
            ' Group 8 subgroups are saved in the current fiscal year only (sabt2), so they are deleted there only.
            Dim y As String = ""
            ' Val yields 0 for non-numeric text, so only a group box that reads as the number 8
            ' adds the fiscal-year filter.
            If Val(TextBoxX8.Text) = 8 Then y = " and salmali=" & sal
            ' For the top level s2 stays empty, so the deletes match every row with this code_m;
            ' the child check above has already refused codes that have rows with code_m1>0.
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                code_m = Trim(TextBox1.Text)
            End If
            ' Deeper tabs add the parent codes plus the typed code, so each delete matches the
            ' chosen row and anything beneath it within the same parents.
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                s2 = "  and code_m ='" & code_m & "'  and code_m1 ='" & Trim(TextBox1.Text) & "'   "
            End If
            If TabControl1.SelectedTab.Name = "TabItem4" Then
                s2 = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & Trim(TextBox1.Text) & "' "
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                s2 = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'   and code_m2 ='" & code_m2 & "' and code_m3 ='" & Trim(TextBox1.Text) & "' "
            End If
            ' Three deletes run in order: zirgroh_vabaste rows first, then the
            ' ertabat_zirgroh_vabaste links with ertabat=1, then AddressAll rows keyed by v1 and
            ' v2. AddressAll gets s2 but not the fiscal-year fragment y.
            objDbfunctions.FunQry(" delete from zirgroh_vabaste where   code_groh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and " & _
                                "code_m='" & code_m & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & s2 & y, _
                                                                           ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and code_zirgroh='" & code_m & "' and  ertabat =1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & s2 & y, _
                                                                       ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from AddressAll where   v1 ='" & Replace(Trim(TextBoxX8.Text), "'", "''") & "' and v2='" & code_m & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & s2, _
                                                                      ClsFunction.DataType.DataTable)
            ' reset runs only after the deletes, so a refused or cancelled deletion keeps the
            ' typed code in TextBox1.
            reset()
        End If
    End Sub
    ''' <summary>
    ''' TabItem1 goes to del1 and every other tab goes to del2; the two tests are complementary, so
    ''' exactly one of them runs.
    ''' </summary>
    Private Sub del()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            del1()
        End If
        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            del2()
        End If
    End Sub
    ''' <summary>
    ''' Also called after a successful delete in del2, where the tab is still one of TabItem2 to
    ''' TabItem5, so reset2 runs then.
    ''' </summary>
    Private Sub reset()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            reset1()
        End If
        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            reset2()
        End If
        c1.SelectedIndex = 0
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        del()
    End Sub
#End Region

#Region "sabt"
    ''' <summary>
    ''' Saving follows the same tab split as deletion: sabt1 for TabItem1 and sabt2 for the code
    ''' levels.
    ''' </summary>
    Private Sub sabt()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            sabt1()
        End If
        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            sabt2()
        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
#End Region

#Region "other"
    ''' <summary>
    ''' Shared by TextBox1 and TextBoxX3: any keystroke that is neither numeric nor backspace has
    ''' its KeyChar overwritten, which keeps typed codes to digits.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX3.KeyPress, TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If

    End Sub
#End Region

#Region "search"
    ''' <summary>
    ''' Rebuilds the form-level s1 on each edit, and an empty box clears it.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Trim(TextBoxX3.Text) = "" Then
            s1 = ""
        Else
            If TabControl1.SelectedTab.Name = "TabItem2" Or _
                  TabControl1.SelectedTab.Name = "TabItem1" Then
                ' Val turns the text into a number before the LIKE, so typing 007 searches for
                ' '%7%'. TabItem1 and TabItem2 both search code_m.
                s1 = " and code_m like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                ' Deeper tabs pin the parent codes from the shared code_m, code_m1 and code_m2,
                ' and apply the LIKE only to the current level's column.
                s1 = "  and code_m = '" & code_m & "' and code_m1 like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            If TabControl1.SelectedTab.Name = "TabItem4" Then
                s1 = "  and code_m = '" & code_m & "'  and code_m1 = '" & code_m1 & "' and code_m2 like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                s1 = "  and code_m = '" & code_m & "'  and code_m1 = '" & code_m1 & "'  and code_m2 = '" & code_m2 & "' and code_m3 like '%" & Val(TextBoxX3.Text) & "%' "
            End If
        End If

        ' The refresh goes to db_m_show for TabItem1 and to db_zirgroh_show otherwise.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            db_m_show()
        End If
        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            db_zirgroh_show()
        End If
        ' TextBox1 is cleared on every change, so a code typed before searching must be entered
        ' again before saving or deleting.
        TextBox1.Clear()
    End Sub
#End Region

End Class
