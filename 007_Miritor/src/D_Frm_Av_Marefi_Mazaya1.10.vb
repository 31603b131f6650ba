' Checks the benefit-characteristic entry fields on this form for the employee in the current row
' of DataGridView3 and decides whether they may be saved. The checks run in a fixed order, and the
' first one that fails returns False. Most failures show a right-aligned error through Pmsgbox and
' move focus or the tab to the field at fault. The database lookups go through
' objDbfunctions.FunQry, and almost all of them are limited to the current unit by the five
' set_data codes (code_a, code_sh, code_b, code_da, code_dy). The employee code is always read
' from cell 0 of DataGridView3.CurrentRow, so a current row must exist before this runs.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Janus.Windows.GridEX
Imports System.Windows.Forms

Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

#Region "Function"
#Region "sabt_khososiat_eror"
    ''' <summary>
    ''' Returns True only if every check passes. Month combos are turned into month numbers as
    ''' SelectedIndex + 1: ComboBox6 is the issue month, ComboBox7 the execution month and
    ''' Combobox_fensaro1 the validity month. TextboxX_fensaroAll1 holds code_makhfi, which is empty
    ''' or below 1 for a new record.
    ''' </summary>
    Private Function sabt_khososiat_eror() As Boolean
        ' When editing a stored record (TextboxX_fensaroAll1 holds its code_makhfi) with a blank
        ' issue year, the year is reloaded from that row. This must run before the four-digit year
        ' check below, or that check would reject the edit.
        If TextboxX_fensaroAll1.Text <> "" And Trim(TextBoxX10.Text) = "" Then
            ' The benefit name is quote-escaped with Replace and sent as an N'' literal. Numeric
            ' keys go through Val, so non-numeric text becomes 0.
            TextBoxX10.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_mazaya_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.string).ToString)
        End If
        ' Both tables are reused. tbl serves the duplicate-date and computation lookups, and tbl1
        ' serves the latest-earlier-record and employee-existence lookups.
        Dim tbl As New DataTable
        Dim tbl1 As New DataTable
        ' This check switches to TabItem1 so the user can see the empty benefit name.
        If Trim(TextBoxX9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مزایا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl2.SelectedTab = TabItem1
            Return False
        End If
        ' An account code is required unless TextBox2.Tag equals "کارکرد موثر".
        If Trim(TextBoxX3.Text) = "" And Trim(TextBox2.Tag) <> "کارکرد موثر" Then
            Pmsgbox.ShowMessage(1, "کد حساب انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        ' The issue year needs at least four characters and a value of at least 1000. For example,
        ' "0999" passes the length test but fails on Val = 999.
        If Len(Trim(TextBoxX10.Text)) < 4 Or Val(TextBoxX10.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX10.Focus()
            Return False
        End If
        ' The validity year and month must be given together. A year of 1402 with no month fails
        ' the second clause. A month with an empty year fails the first clause, because Val("") =
        ' 0. A short year such as "12" fails the third clause.
        If (Val(TextboxX_fensaroAll3.Text) < 1000 And Combobox_fensaro1.SelectedItem <> Nothing) Or (Val(TextboxX_fensaroAll3.Text) > 1000 And Combobox_fensaro1.SelectedItem = Nothing) Or (Len(Trim(TextboxX_fensaroAll3.Text)) > 0 And Val(Trim(TextboxX_fensaroAll3.Text)) < 1000) Then
            Pmsgbox.ShowMessage(1, "لطفا سال و ماه اعتبار را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll3.Focus()
            Return False
        End If
        If Val(TextboxX_fensaroAll3.Text) > 1000 Then
            ' The validity date may not be earlier than the execution date (TextBoxX11 /
            ' ComboBox7). With execution 1402/5, a validity of 1402/3 is rejected, while 1402/5
            ' itself is accepted.
            If Val(TextBoxX11.Text) > Val(TextboxX_fensaroAll3.Text) Or (Val(TextboxX_fensaroAll3.Text) = Val(TextBoxX11.Text) And (Val(ComboBox7.SelectedIndex + 1) > Val(Me.Combobox_fensaro1.SelectedIndex + 1))) Then
                Pmsgbox.ShowMessage(1, "تاریخ اعتبار نمی تواند از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Return False
            End If
        End If
        ' This block runs only while the issue year is editable and the benefit is not "عیدی و
        ' پاداش". These two rejections return False without a message here, so any message must
        ' come from MyRecord.in_Etelate_mahane or DateFunction.controle_tarikh_rooz.
        If TextBoxX10.Enabled = True And Not TextBoxX9.Text.Trim = "عیدی و پاداش" Then
            If MyRecord.in_Etelate_mahane(CInt(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)), CInt(Val(TextBoxX10.Text)), CInt(Val(ComboBox6.SelectedIndex + 1)), True, "") And TextBoxX10.Enabled = True Then
                Return False
            End If
            If DateFunction.controle_tarikh_rooz(CInt(Val(TextBoxX10.Text)), CInt(Val(ComboBox6.SelectedIndex) + 1), "صدور", "<=now") = False And TextBoxX10.Enabled = True Then
                TextBoxX10.Focus()
                Return False
            End If
        End If
        ' This block applies when the issue year is locked, a validity year is given and the
        ' benefit is "عیدی و پاداش". Any row in p_M_Mohasebe_EydiSarbarg for this employee dated
        ' after the issue year/month blocks the save. Unlike most queries here, this one is not
        ' limited by the set_data codes.
        If TextboxX_fensaroAll3.Text.Trim <> "" And TextBoxX10.Enabled = False And TextBoxX9.Text.Trim = "عیدی و پاداش" Then
            Dim tbl_eydi_etelaat As DataTable = New DataTable()
            tbl_eydi_etelaat = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_M_Mohasebe_EydiSarbarg where  ((sal_jari>'" & TextBoxX10.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextBoxX10.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Me.ComboBox6.SelectedIndex + 1 & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'        ", ClsFunction.DataType.DataTable)
            If tbl_eydi_etelaat.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ فوق عیدی ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Return False
            End If
        End If
        ' This block covers the other benefits when the issue year is locked. Any row after the
        ' validity year/month blocks the save, whether it is a monthly record with sabt='1' or a
        ' row in p_M_Mohasebe_Hogog. The second SELECT returns magdar and a constant only to match
        ' the two-column shape of the UNION, and only the row count is used.
        If TextboxX_fensaroAll3.Text.Trim <> "" And TextBoxX10.Enabled = False And Not TextBoxX9.Text.Trim = "عیدی و پاداش" Then
            Dim tbl_hogog As DataTable = New DataTable()
            tbl_hogog = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1'  and ((sal_jari>'" & TextboxX_fensaroAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_fensaroAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Me.Combobox_fensaro1.SelectedIndex + 1 & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where   ((sal_jari>'" & TextboxX_fensaroAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_fensaroAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Me.Combobox_fensaro1.SelectedIndex + 1 & "'))   and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If tbl_hogog.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Return False
            End If
        End If
        ' Only the length of the execution year is tested here. Its lower limit comes from the
        ' system-start comparison below.
        If Len(Trim(TextBoxX11.Text)) < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
            Return False
        End If
        If ComboBox7.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox7.Focus()
            Return False
        End If
        ' The execution date may not come before set_data.sal_system / mah_system. With the system
        ' started at 1401/7, an execution date of 1401/6 is rejected and 1402/1 is accepted.
        If set_data.sal_system > Val(TextBoxX11.Text) Or (set_data.sal_system = Val(TextBoxX11.Text) And set_data.mah_system > (Val(Me.ComboBox7.SelectedIndex + 1))) Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
            Return False
        End If
        ' Ticking CheckBoxX3 requires CheckBoxX12 to be ticked as well.
        If CheckBoxX3.Checked = True And CheckBoxX12.Checked = False Then
            Pmsgbox.ShowMessage(1, "لطفا بیمه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            CheckBoxX12.Focus()
            Return False
        End If
        ' A calculation basis is required only while ComboBox8 is both enabled and visible.
        If ComboBox8.SelectedItem Is Nothing And ComboBox8.Enabled = True And ComboBox8.Visible = True Then
            Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox8.Focus()
            Return False
        End If
        ' This looks for a duplicate issue date for the same benefit and employee. When editing,
        ' the record's own code_makhfi is excluded, so re-saving an unchanged record does not
        ' clash with itself.
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            tbl = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_mazaya_khososiat where mahe_sodor ='" & Val(Me.ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        Else
            tbl = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_mazaya_khososiat where mahe_sodor ='" & Val(Me.ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and  code_makhfi <> '" & Val(TextboxX_fensaroAll1.Text) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        If tbl.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX10.Focus()
            Return False
        End If
        ' Val(...) < 1 treats both an empty code and 0 as a new record, which is compared with the
        ' newest stored row. An edited record is compared only with rows whose code_makhfi is
        ' lower than its own.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then
            tbl1 = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_mazaya_khososiat where name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        Else
            tbl1 = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_mazaya_khososiat where  code_makhfi<'" & Val(TextboxX_fensaroAll1.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        End If
        If tbl1.Rows.Count > 0 Then
            ' The issue date must not come before that row's sale_sodor / mahe_sodor. If the
            ' latest stored row is 1402/8, an entry of 1402/6 is rejected and 1402/8 or 1403/1
            ' passes.
            If Val(tbl1.Rows(0)(0).ToString) > Val(TextBoxX10.Text) Or (Val(tbl1.Rows(0)(0).ToString) = Val(TextBoxX10.Text) And Val(tbl1.Rows(0)(1).ToString) > Val(Me.ComboBox6.SelectedIndex + 1)) Then
                Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX10.Focus()
                Return False
            End If
        End If
        ' When ComboBox4 is at index 1, computation rows keyed by code_khososiat = code_makhfi
        ' must already exist. A new record with an empty code is always rejected here, and focus
        ' goes to ButtonX1.
        If Me.ComboBox4.SelectedIndex = 1 Then
            tbl = objDbfunctions.FunQry("select code_khososiat from p_avmazaya_mohasebat where code_khososiat='" & Val(TextboxX_fensaroAll1.Text) & "' and code_estekhdam='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and name_mazaya=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If Trim(TextboxX_fensaroAll1.Text) = "" Or tbl.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا محاسبات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ButtonX1.Focus()
                Return False
            End If
        End If
        ' This final lookup confirms that the employee row still exists in p_estekhdam for this
        ' unit. If it is gone, the message says another user deleted it.
        tbl1 = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        ' Reaching this line means no check failed, and the caller may go ahead with the save.
        Return True
    End Function
#End Region
#End Region
End Class
