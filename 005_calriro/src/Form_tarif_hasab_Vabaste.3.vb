' Deletes codes from the dependent-account form, where every tab after TabItem1 is one level of a
' group code hierarchy (code_m, then code_m1, code_m2 and code_m3). The toolbar buttons go through
' sabt, del and reset. Each of these sends TabItem1 to its own routine and every other tab to the
' level routine. del2 reads TextBox1 into the active level's field and refuses when the code has
' child rows, is absent for the fiscal year, or appears in documents, cheque receivers, receipts
' or payroll. Otherwise, after a Yes, it deletes from four tables and resets. Option Compare Text
' makes the tab-name comparisons case-insensitive.
Option Compare Text
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo box that reset puts back on its first item after every save, delete or new.
    ''' </summary>
    Friend WithEvents c1 As DevComponents.DotNetBar.Controls.ComboBoxEx

    '***************************************************************
    Private Sub del2()
        ' A blank or all-space code stops here, before any parsing or query.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد گروه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' sh narrows the sanad2 usage check on its main columns, and shd narrows the
        ' cheque-receiver check on the columns ending in d. Both stay empty if no level tab
        ' matches.
        Dim sh, shd As String
        sh = "" : shd = ""
        ' At the first level, code_m1=0 limits the usage checks to rows of the code itself. The
        ' query then refuses if any second-level row (code_m1>0) exists under this code.
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ' On a bad number ReadLevelCode has already shown the message, and code_m is left at
            ' 0.
            If Not ReadLevelCode(code_m) Then Exit Sub
            sh = " and code_m1=0 " : shd = " and code_m1d=0 "
            dtab = objDbfunctions.FunQry("SELECT top(1) code_groh from zirgroh_vabaste  where code_groh ='" & SqlText(TextBoxX8.Text) & "' and   code_m='" & code_m & "' and  code_m1>0  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            ' code_m must already hold the parent first-level code, because only code_m1 is read
            ' from the text here.
            If Not ReadLevelCode(code_m1) Then Exit Sub
            ' For example, with code_m1 = 5 this gives " and code_m2=0 and code_m1='5'", which
            ' matches uses of the second-level code but not of its children.
            sh = " and code_m2=0   and code_m1='" & code_m1 & "'   "
            shd = " and code_m2d=0   and code_m1d='" & code_m1 & "'   "

            dtab = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" & SqlText(TextBoxX8.Text) & "' and   code_m='" & code_m & "'  and   code_m1='" & code_m1 & "' and  code_m2>0  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem4" Then
            ' code_m and code_m1 must already hold the parent path. The typed code goes into
            ' code_m2.
            If Not ReadLevelCode(code_m2) Then Exit Sub
            ' For example, with path 3/5 and typed 7, sh becomes " and code_m3=0 and code_m1='5'
            ' and code_m2='7'". The query below then looks for any code_m3>0 row under 3/5/7.
            sh = " and code_m3=0   and code_m1='" & code_m1 & "'   and code_m2='" & code_m2 & "'   "
            shd = " and code_m3d=0  and code_m1d='" & code_m1 & "'    and code_m2d='" & code_m2 & "'    "

            dtab = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" & SqlText(TextBoxX8.Text) & "' and   code_m='" & code_m & "'  and   code_m1='" & code_m1 & "'  and   code_m2='" & code_m2 & "' and  code_m3>0  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
        End If

        ' Deepest level: no child query runs, because no level exists below code_m3.
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            If Not ReadLevelCode(code_m3) Then Exit Sub
            sh = " and code_m3='" & code_m3 & "'   and code_m1='" & code_m1 & "'   and code_m2='" & code_m2 & "'   "
            shd = " and code_m3d='" & code_m3 & "'  and code_m1d='" & code_m1 & "'    and code_m2d='" & code_m2 & "'    "
        End If

        ' Matches only the group, code_m and fiscal year sal. The deeper levels are narrowed later
        ' by shart_sath in the deletes.
        dtab = objDbfunctions.FunQry("SELECT code_m  from zirgroh_vabaste  where code_groh ='" & SqlText(TextBoxX8.Text) & "' and code_m ='" & code_m & "' and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The existence check also uses salmali=sal, so a code not stored for that fiscal year is
        ' reported as missing.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' The group and code_m columns plus sh must match for a document row to block the delete.
        dtab = objDbfunctions.FunQry("SELECT code_goroh  from sanad2  where code_goroh ='" & SqlText(TextBoxX8.Text) & "' and code_zirgoroh='" & code_m & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sh, ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در سند استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' The cheque receiver check runs at every level; the receipts and payroll checks run only
        ' for first-level codes.
        dtab = objDbfunctions.FunQry("SELECT code_goroh  from sanad2  where code_goroh_d ='" & SqlText(TextBoxX8.Text) & "' and code_zirgoroh_d='" & code_m & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & shd, ClsFunction.DataType.DataTable)
        ' Same test as above on the code_goroh_d and code_zirgoroh_d columns, narrowed by shd.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در دریافت کننده چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then

            ' daryaft2 is matched on its code_gv_h_a and code_zv_h_a columns against the group and
            ' first-level code.
            dtab = objDbfunctions.FunQry("SELECT code_gv_h_a  from daryaft2  where code_gv_h_a ='" & SqlText(TextBoxX8.Text) & "' and code_zv_h_a='" & code_m & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If

            ' p_ep_hasab is matched on code_v1alalhasabh and code_v2alalhasabh in the same way.
            dtab = objDbfunctions.FunQry("SELECT code_gv_h_a  from p_ep_hasab  where code_v1alalhasabh ='" & SqlText(TextBoxX8.Text) & "' and code_v2alalhasabh='" & code_m & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد  " & TextBox1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If

        End If

        ' Nothing is deleted unless the user answers Yes. Any other answer leaves the form as it
        ' is.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            ' shart_sath stays empty at the first level, so the deletes match every row under code_m. The
            ' child check above has already refused deletion if deeper rows exist.
            Dim shart_sath As String = ""
            ' Group 8 subgroups are saved in the current fiscal year only (sabt2), so they are deleted there only.
            Dim shart_salmali As String = ""
            ' Val reads leading digits, so "8" or "08" both add the salmali filter, using
            ' set_data.id_salmali.
            If Val(TextBoxX8.Text) = 8 Then shart_salmali = " and salmali=" & Val(set_data.id_salmali)
            ' At the first level the deleted code is code_m itself, so it is taken again from the
            ' trimmed text. The deletes then filter on code_m alone.
            If TabControl1.SelectedTab.Name = "TabItem2" Then code_m = Trim(TextBox1.Text)
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                ' With path 3 and typed 5, the deletes match only rows with code_m='3' and
                ' code_m1='5'.
                shart_sath = "  and code_m ='" & code_m & "'  and code_m1 ='" & SqlText(TextBox1.Text) & "'   "
            End If
            If TabControl1.SelectedTab.Name = "TabItem4" Then
                shart_sath = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & SqlText(TextBox1.Text) & "' "
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                ' The full four-level path is used, so only the single deepest code and its rows
                ' are removed.
                shart_sath = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'   and code_m2 ='" & code_m2 & "' and code_m3 ='" & SqlText(TextBox1.Text) & "' "
            End If
            ' The same group, company and shart_sath filters are applied to all four tables, so related
            ' rows for the code are removed together.
            objDbfunctions.FunQry(" delete from zirgroh_vabaste where   code_groh ='" & SqlText(TextBoxX8.Text) & "' and code_m='" & code_m & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & shart_sath & shart_salmali, ClsFunction.DataType.DataTable)
            ' Only relation rows with ertabat = 1 are removed. Both shart_sath and shart_salmali
            ' are appended as for zirgroh_vabaste.
            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste  where code_groh ='" & SqlText(TextBoxX8.Text) & "' and code_zirgroh='" & code_m & "' and  ertabat =1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & shart_sath & shart_salmali, ClsFunction.DataType.DataTable)
            ' AddressAll keys the group and code on v1 and v2 and takes shart_sath but not
            ' shart_salmali.
            objDbfunctions.FunQry(" delete from AddressAll where   v1 ='" & SqlText(TextBoxX8.Text) & "' and v2='" & code_m & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & shart_sath, ClsFunction.DataType.DataTable)

            ' zirgroh_vabasteashgas gets the same filters as zirgroh_vabaste except the
            ' fiscal-year one.
            objDbfunctions.FunQry(" delete from  zirgroh_vabasteashgas where   code_groh ='" & SqlText(TextBoxX8.Text) & "' and code_m='" & code_m & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & shart_sath, ClsFunction.DataType.DataTable)
            ' Clears the form only after a confirmed delete.
            reset()
        End If

    End Sub

    ''' <summary>
    ''' Reads the code typed in TextBox1 into the level field del2 deletes at. A code that is not an
    ''' Integer sets the field to 0 (as TryParse does), shows the message and puts the focus back.
    ''' </summary>
    Private Function ReadLevelCode(ByRef code As Integer) As Boolean
        If Integer.TryParse(Trim(TextBox1.Text), code) Then Return True
        Pmsgbox.ShowMessage(1, "لطفا کد گروه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        TextBox1.Focus()
        Return False
    End Function
    '***************************************************************

    Private Sub del()
        ' The permission check runs before any tab dispatch. When it returns False, nothing is
        ' validated or deleted.
        If set_data.TestDelete("اطلاعات پایه", "تعریف حساب وابسته") = False Then Exit Sub

        ' The two conditions are complementary, so exactly one of del1 and del2 runs.
        If TabControl1.SelectedTab.Name = "TabItem1" Then del1()
        If TabControl1.SelectedTab.Name <> "TabItem1" Then del2()


    End Sub

    ''' <summary>
    ''' Together with code_m these hold the path of the code being edited. del2 reads the parent
    ''' levels from them and overwrites the one belonging to the active tab.
    ''' </summary>
    Public code_m1 As Integer
    Public code_m2 As Integer
    Public code_m3 As Integer

    ''' <summary>
    ''' Trims the text and doubles single quotes, so it can sit inside a quoted SQL literal. For
    ''' example, " a'b " becomes "a''b".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Trim(value).Replace("'", "''")
    End Function

    Private Sub reset()
        ' TabItem1 and the level tabs are cleared by separate routines, and exactly one of them
        ' runs.
        If TabControl1.SelectedTab.Name = "TabItem1" Then reset1()
        If TabControl1.SelectedTab.Name <> "TabItem1" Then reset2()
        ' Setting index 0 requires c1 to hold at least one item. On an empty list ComboBox throws
        ' ArgumentOutOfRangeException.
        c1.SelectedIndex = 0
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        del()
    End Sub

    Private Sub sabt()
        ' The same permission-style gate as del, using TestSabt with the same two labels.
        If set_data.TestSabt("اطلاعات پایه", "تعریف حساب وابسته") = False Then Exit Sub
        If TabControl1.SelectedTab.Name = "TabItem1" Then sabt1()
        If TabControl1.SelectedTab.Name <> "TabItem1" Then sabt2()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    ''' <summary>
    ''' Shared by TextBox1 and TextBoxX3, so both accept only digits and backspace from the
    ''' keyboard.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBoxX3.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            ' Replacing the key with ChrW(0) keeps the character out of the box.
            e.KeyChar = ChrW(0)
        End If
    End Sub

End Class
