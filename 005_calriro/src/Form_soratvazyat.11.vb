' Option Compare Text makes string comparisons in this file, such as the checks against empty
' text, case-insensitive. The paste button copies the rows of a previously copied statement into
' the statement numbered in TextBox1, appending them after its highest row number and then
' refreshing through db_show and sabt1. Pressing Enter in the amount box recomputes each row's
' debit or credit from its percentage, by account type. The remaining handlers restrict and format
' numeric input with thousands separators.
Option Compare Text

Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports Janus.Windows
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Fensaro

Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    Private Sub PasteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        ' TestDastrasi checks the user's permission for this action, and the paste goes ahead only
        ' when it returns True.
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = True Then
            Exit Sub
        End If
        Try
            ' Commits any pending grid edit first; an exception here is ignored so the paste still
            ' runs.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' The paste needs rows in the grid, a target statement number, a copied source
        ' (copy_code_s of 1 or more) and copy_r not above zero; otherwise nothing happens.
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Or copy_code_s < 1 Or copy_r > 0 Then
            Exit Sub
        End If

        ' Source rows match the copied statement and year together with the current code_a,
        ' code_sh, code_b, code_da and code_dy context, ordered by r so the copies keep their
        ' order.
        Dim dt1 As New DataTable
        'از سند مقصد اطلاعات سند کپی را ریخته میشود
        dt1 = objDbfunctions.FunQry("SELECT * FROM  soratVazyat2 where code_s='" & copy_code_s & "' and salmali='" & copy_salmali & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by r", ClsFunction.DataType.DataTable)

        ' mymax is the highest r already used in the target statement; if it comes out as 0, the
        ' check below skips the paste, so the target must already have at least one row.
        Dim mymax As Integer = CInt(Val(Trim(objDbfunctions.FunQry("SELECT max (r) FROM  soratVazyat2 where code_s='" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int64).ToString)))
        If dt1.Rows.Count > 0 And mymax > 0 Then
            For i As Integer = 0 To dt1.Rows.Count - 1
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Fensaro.set_data.con
                cmd.CommandText = "insert into soratVazyat2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,code_h_m,name_h_m,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,tadad,NameKala,VahedKala,code_hp,code_gP,code_kP,code_mP,code_tP,code_t2P,date_s)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@code_h_m,@name_h_m,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@tadad,@NameKala,@VahedKala,@code_hp,@code_gP,@code_kP,@code_mP,@code_tP,@code_t2P,@date_s)"
                cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                cmd.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
                ' New rows are numbered after the existing ones: with mymax 5, three source rows
                ' get r values 6, 7 and 8.
                cmd.Parameters.AddWithValue("@r", mymax + i + 1)
                ' Items 3 to 12 are read by position and depend on soratVazyat2's column order,
                ' while the later fields are read by name.
                cmd.Parameters.AddWithValue("@code_h", Trim(dt1.Rows(i).Item(3).ToString))
                cmd.Parameters.AddWithValue("@code_g", Val(dt1.Rows(i).Item(4).ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(dt1.Rows(i).Item(5).ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(dt1.Rows(i).Item(6).ToString))
                cmd.Parameters.AddWithValue("@code_t", Val(dt1.Rows(i).Item(7).ToString))
                cmd.Parameters.AddWithValue("@code_mh", Val(dt1.Rows(i).Item(8).ToString))
                cmd.Parameters.AddWithValue("@sharh_articl", Trim(dt1.Rows(i).Item(9).ToString))
                ' Unlike Val, CDec raises an exception when the amount text is not a number, and
                ' that ends the loop partway.
                cmd.Parameters.AddWithValue("@mab_bad", CDec(dt1.Rows(i).Item(10).ToString))
                cmd.Parameters.AddWithValue("@code_h_m", Trim(dt1.Rows(i).Item(11).ToString))
                cmd.Parameters.AddWithValue("@name_h_m", Trim(dt1.Rows(i).Item(12).ToString))
                ' Context codes and the year come from set_data rather than from the source row,
                ' so the copy always lands in the current context.
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.Parameters.AddWithValue("@code_t2", Val(dt1.Rows(i).Item("code_t2").ToString))
                cmd.Parameters.AddWithValue("@code_goroh", Val(dt1.Rows(i).Item("code_goroh").ToString))
                cmd.Parameters.AddWithValue("@code_zirgoroh", Val(dt1.Rows(i).Item("code_zirgoroh").ToString))
                cmd.Parameters.AddWithValue("@tadad", Val(dt1.Rows(i).Item("tadad").ToString))
                cmd.Parameters.AddWithValue("@NameKala", Trim(dt1.Rows(i).Item("NameKala").ToString))
                cmd.Parameters.AddWithValue("@VahedKala", Trim(dt1.Rows(i).Item("VahedKala").ToString))

                cmd.Parameters.AddWithValue("@code_hp", Trim(dt1.Rows(i).Item("code_hp").ToString))
                cmd.Parameters.AddWithValue("@code_gP", Val(dt1.Rows(i).Item("code_gP").ToString))
                cmd.Parameters.AddWithValue("@code_kP", Val(dt1.Rows(i).Item("code_kP").ToString))
                cmd.Parameters.AddWithValue("@code_mP", Val(dt1.Rows(i).Item("code_mP").ToString))
                cmd.Parameters.AddWithValue("@code_tP", Val(dt1.Rows(i).Item("code_tP").ToString))
                cmd.Parameters.AddWithValue("@code_t2P", Val(dt1.Rows(i).Item("code_t2P").ToString))
                ' Every pasted row takes the target statement's date from TextBox2, not the source
                ' date.
                cmd.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))

                ' Each row is inserted on its own through set_data.con, which must already be
                ' open.
                cmd.ExecuteNonQuery()
            Next
            db_show()
            sabt1()
        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' Up arrow moves back to TextBox2.
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then

            ' An empty amount shows an error and keeps focus on the box.
            If TextBoxX4.Text.Trim() = "" Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX4.Focus()
            Else
                TIdBank.Focus()
                ' With no account in TIdBank, the account-selection dialog opens modally with noe
                ' = 1, and sabt1 runs after it closes as well as once more below.
                If TIdBank.Text.Trim() = "" Then
                    Form_entakhab_hasab_asli_vabaste.noe = 1
                    Form_entakhab_hasab_asli_vabaste.ShowDialog()
                    sabt1()
                End If
                sabt1()
            End If
            ' Runs on every Enter, so an empty amount gives Val 0 and clears both columns. Latin
            ' and Arabic commas are removed before Val. Rows of the first two listed account types
            ' get mab_bad = round(amount*darsad/100, 0), the six others listed get mab_bes, and
            ' every other type gets 0 in both columns. For example, an amount of 1,000,000 with
            ' darsad 9 gives 90000.
            objDbfunctions.FunQry("update soratVazyat2 set mab_bad= case when (noe_hesab=N'ارزش افزوده' or noe_hesab=N'هزینه ها') then  round( " & Val(TextBoxX4.Text.Replace(",", "").Replace("،", "")) & "*darsad/100,0) else 0 end  ,mab_bes= case when (noe_hesab=N'بیمه' or noe_hesab=N'مالیات'or noe_hesab=N'سپرده حق بیمه'or noe_hesab=N'حسن انجام کار'or noe_hesab=N'پیش پرداخت'or noe_hesab=N'علی الحساب ها') then  round( " & Val(TextBoxX4.Text.Replace(",", "").Replace("،", "")) & "*darsad/100,0) else 0 end   where salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_s='" & Val(TextBox1.Text).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            db_show()

        End If
    End Sub

    Private Sub ComboBox19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox19.KeyDown
        ' Enter or Down moves to TextBox3; any other key is swallowed and calls sabt1, so the box
        ' cannot be typed into.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox3.Focus()
        Else
            e.Handled = True
            sabt1()
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as ComboBox19.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox3.Focus()
        Else
            e.Handled = True
            sabt1()
        End If
    End Sub

    Private Sub TextboxX_fensaro4_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro4.TextChanged
        ' Text that is not numeric once commas are removed is left unchanged; otherwise it is
        ' regrouped, so "1234567" becomes "1,234,567", the fraction is rounded off and the caret
        ' goes to the end.
        If Not IsNumeric(Replace(TextboxX_fensaro4.Text, ",", "")) Then Exit Sub
        TextboxX_fensaro4.Text = Format(CDec(Replace(TextboxX_fensaro4.Text, ",", "")), ("###,###,###,###,###,###,###,###"))
        TextboxX_fensaro4.SelectionStart = Len(TextboxX_fensaro4.Text)
    End Sub

    ''' <summary>
    ''' Wired to changes in TextboxX_fensaro1 but writes the formatted value into TextboxX_fensaro3,
    ''' which then runs that box's own handler.
    ''' </summary>
    Private Sub TextboxX_fensaro3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro1.TextChanged
        If Not IsNumeric(Replace(TextboxX_fensaro1.Text, ",", "")) Then Exit Sub
        TextboxX_fensaro3.Text = Format(CDec(Replace(TextboxX_fensaro1.Text, ",", "")), ("###,###,###,###,###,###,###,###"))
        TextboxX_fensaro3.SelectionStart = Len(TextboxX_fensaro3.Text)
    End Sub

    Private Sub TextboxX_fensaro1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro1.TextChanged
        If Not IsNumeric(Replace(TextboxX_fensaro1.Text, ",", "")) Then Exit Sub
        TextboxX_fensaro1.Text = Format(CDec(Replace(TextboxX_fensaro1.Text, ",", "")), ("###,###,###,###,###,###,###,###"))
        TextboxX_fensaro1.SelectionStart = Len(TextboxX_fensaro1.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        ' There is no numeric check here: Val reads only the leading number, and a value of 0
        ' formats as an empty string with this '#' pattern, which empties the box.
        TextBoxX4.Text = Format(Val(Replace(TextBoxX4.Text, ",", "")), ("###,###,###,###,###,###"))
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX4.KeyPress
        ' Only digits, '.', backspace (Chr 8) and comma (Chr 44) get through; any other key
        ' becomes Chr(0) and is discarded.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = Chr(8) And Not e.KeyChar = Chr(44) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub TextboxX_fensaro3_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro3.TextChanged
        ' Same formatting as the other amount boxes, applied to TextboxX_fensaro3's own text,
        ' including values copied in from TextboxX_fensaro1.
        If Not IsNumeric(Replace(TextboxX_fensaro3.Text, ",", "")) Then Exit Sub
        TextboxX_fensaro3.Text = Format(CDec(Replace(TextboxX_fensaro3.Text, ",", "")), ("###,###,###,###,###,###,###,###"))
        TextboxX_fensaro3.SelectionStart = Len(TextboxX_fensaro3.Text)
    End Sub

End Class
