' Validates the date typed for a sheet, loads that sheet's rows from soratVazyat2 into the grid
' with debit, credit and balance totals, and supplies the next sheet number. All three methods
' filter by the shared fields id_salmali, code_a, code_sh, code_b, code_da and code_dy, and
' chek_date and db_show also filter by the sheet number in TextBox1, so these must be set before
' any call. Because Option Compare Text is on, the date checks compare strings in text order,
' which matches date order only when every date has the same zero-padded layout. chek_date writes
' back to TextBox2 when it rejects a date, and db_show locks the editing controls once
' soratVazyat1 holds a non-zero IdSanad for the sheet.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the rounded credit total from db_show, while TextboxX_chekad1 gets the debit total
    ''' and TextboxX_chekad4 the balance.
    ''' </summary>
    Friend WithEvents TextboxX_chekad3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekad4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekad1 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Returns True only when date_s passes every check in turn; each failure shows a message,
    ''' selects the text in TextBox2 and returns False, while a date past date_roze asks a question
    ''' and continues to True only on Yes.
    ''' </summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        chek_date = False
        Dim date_r As String
        ' A Shamsi string that cannot be converted to a valid Gregorian date is rejected before
        ' any database work.
        If Not IsDate(set_data.SFrm_salmali.ShamsiToMiladi(date_s)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.SelectAll()
            Exit Function
        End If
        Dim adp As New SqlDataAdapter
        Dim dt As New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = con
        adp.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        ' The year name is the ToolStripTextBox5 text from its 11th character to the end, with
        ' trailing spaces removed.
        adp.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(Form_Main_mali_a1.ToolStripTextBox5.Text, 11, Len(Form_Main_mali_a1.ToolStripTextBox5.Text))))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(dt, "sal_mali1")
        ' Columns 2 and 3 of the first matching row are taken as the year's first and last date;
        ' if no row is found, the index error is swallowed and the range check is skipped.
        Try
            ' Example: with bounds 1402/01/01 and 1402/12/29, the string 1403/01/05 sorts after
            ' the end bound and is rejected.
            If Trim(date_s) < Trim(dt.Tables("sal_mali1").Rows(0).Item(2).ToString) Or Trim(date_s) > Trim(dt.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.SelectAll()
                Exit Function
            End If
        Catch ex As Exception
        End Try
        ' An empty TextBox1 means a new sheet, so its date may not be earlier than the latest date
        ' already stored for this year and codes; the check runs only when
        ' Form_sanad_ha1a.TestControlDate returns True.
        If Trim(TextBox1.Text) = "" And
                Form_sanad_ha1a.TestControlDate() Then
            date_r = Trim(objDbfunctions.FunQry(" select max(date_s) as max from soratVazyat1 where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.[string]).ToString)
            ' An empty result means no sheets are stored yet, so any date passes this step.
            If date_r <> "" Then
                If Trim(date_s) < date_r Then
                    Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از برگه  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' On rejection the latest stored date is written into TextBox2 so the user
                    ' starts from a valid value.
                    date_s = date_r
                    TextBox2.Text = date_r
                    TextBox2.SelectAll()
                    Exit Function
                End If
            End If
        End If
        ' For an existing sheet the date must lie between the latest date of lower-numbered sheets
        ' and the earliest date of higher-numbered ones, keeping dates non-decreasing as code_s
        ' rises.
        If Trim(TextBox1.Text) <> "" And
            Form_sanad_ha1a.TestControlDate() Then
            date_r = Trim(objDbfunctions.FunQry(" select max(date_s) as max from soratVazyat1 where code_s <" & Val(TextBox1.Text) & "  and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.[string]).ToString)
            If date_r <> "" Then
                If Trim(date_s) < date_r Then

                    Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از برگه  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    date_s = date_r
                    TextBox2.Text = date_r
                    TextBox2.SelectAll()
                    Exit Function
                End If
            End If
            ' Example: if sheet 4 is dated 1402/03/10 and sheet 6 is dated 1402/03/20, sheet 5
            ' accepts only dates from 1402/03/10 to 1402/03/20.
            date_r = Trim(objDbfunctions.FunQry(" select min(date_s) as max from soratVazyat1 where code_s >" & Val(TextBox1.Text) & " and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.[string]).ToString)
            If date_r <> "" And
                Form_sanad_ha1a.TestControlDate() Then
                If Trim(date_s) > date_r Then

                    Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از برگه  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    date_s = date_r
                    TextBox2.Text = date_r
                    TextBox2.SelectAll()
                    Exit Function
                End If
            End If
        End If

        ' Both dates are converted to Gregorian before comparing, so this check does not depend on
        ' the string layout.
        If set_data.SFrm_salmali.ShamsiToMiladi(date_s) > set_data.SFrm_salmali.ShamsiToMiladi(RTrim(date_roze)) Then
            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Else
                Exit Function
            End If
        End If
        chek_date = True
    End Function
    ''' <summary>
    ''' Refreshes the grid, totals and edit state for the sheet numbered in TextBox1; every error is
    ''' caught and ignored, leaving whatever the controls showed before.
    ''' </summary>
    Public Sub db_show()
        Try

            ' When TNameBank holds text and g1 is positive, rows of this sheet whose code_g is
            ' still '0' first get the current date, the TIdBank value and the g1, k1, m1, t1 and
            ' t2 codes, so the reload below already shows them.
            If TNameBank.Text.Trim <> "" And g1 > 0 Then

                objDbfunctions.FunQry(" update  soratVazyat2 set date_s='" & TextBox2.Text.Trim.Replace("'", "''") & "',code_h='" & TIdBank.Text.Trim.Replace("'", "''") & "',code_g='" & g1 & "',code_k='" & k1 & "',code_m='" & m1 & "',code_t='" & t1 & "',code_t2='" & t2 & "' where code_g='0' and code_s =" & Val(TextBox1.Text) & " And salmali=" & Val(id_salmali) & " And code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If

            ' ROW_NUMBER ordered by r gives a 1-based Row column for display, in the same order as
            ' the returned rows.
            dtab_d = objDbfunctions.FunQry(" select  *,ROW_NUMBER()    OVER(ORDER BY r ) AS Row  from soratVazyat2 where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)

            ' Clearing DataSource and turning off AutoGenerateColumns before rebinding means only
            ' the grid's existing columns are used, mapped by index below; column 16 is left
            ' unmapped.
            DataGridView1.DataSource = Nothing

            DataGridView1.AutoGenerateColumns = False

            DataGridView1.DataSource = dtab_d
            DataGridView1.Columns(0).DataPropertyName = "Row"
            DataGridView1.Columns(1).DataPropertyName = "noe_hesab"
            DataGridView1.Columns(2).DataPropertyName = "code_h"
            DataGridView1.Columns(3).DataPropertyName = "code_mh"
            DataGridView1.Columns(4).DataPropertyName = "sharh_articl"
            DataGridView1.Columns(5).DataPropertyName = "darsad"
            DataGridView1.Columns(6).DataPropertyName = "mab_bad"
            DataGridView1.Columns(7).DataPropertyName = "mab_bes"
            DataGridView1.Columns(8).DataPropertyName = "code_g"
            DataGridView1.Columns(9).DataPropertyName = "code_k"
            DataGridView1.Columns(10).DataPropertyName = "code_m"
            DataGridView1.Columns(11).DataPropertyName = "code_t"
            DataGridView1.Columns(12).DataPropertyName = "code_t2"
            DataGridView1.Columns(13).DataPropertyName = "code_goroh"
            DataGridView1.Columns(14).DataPropertyName = "code_zirgoroh"
            DataGridView1.Columns(15).DataPropertyName = "r"
            DataGridView1.Columns(17).DataPropertyName = "tozih"
            DataGridView1.Columns(18).DataPropertyName = "code_m1"
            DataGridView1.Columns(19).DataPropertyName = "code_m2"
            DataGridView1.Columns(20).DataPropertyName = "code_m3"

            TextBox2.ReadOnly = False

            ' Clears the selection that binding puts on the current row; the error from a missing
            ' CurrentRow is ignored.
            If DataGridView1.Rows.Count > 0 Then
                Try
                    DataGridView1.CurrentRow.Selected = False
                Catch ex As Exception

                End Try
            End If

            Try
                Dim mab_bad As Decimal
                Dim mab_bes As Decimal
                Dim mande As Decimal
                mab_bad = 0
                mab_bes = 0
                mande = 0
                ' Sums debit (column 6) and credit (column 7) over all rows, and the balance is
                ' debit minus credit. Example: debits 100 and 0 with credits 0 and 40 give 100, 40
                ' and 60. An empty or non-numeric cell throws, and the catch then leaves all three
                ' totals unchanged.
                For counter = 0 To DataGridView1.Rows.Count - 1
                    mab_bes = mab_bes + CDec(DataGridView1.Rows(counter).Cells(7).Value.ToString)
                    mab_bad = mab_bad + CDec(DataGridView1.Rows(counter).Cells(6).Value.ToString)
                    mande = mab_bad - mab_bes
                Next
                ' Math.Round uses banker's rounding here, so 2.5 becomes 2 and 3.5 becomes 4.
                TextboxX_chekad4.Text = Math.Round(mande)
                TextboxX_chekad1.Text = Math.Round(mab_bad)
                TextboxX_chekad3.Text = Math.Round(mab_bes)
            Catch ex As Exception

            End Try

            Dim dgvCellStyle1 As New DataGridViewCellStyle
            dgvCellStyle1.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle1
            t4.Text = ""
            ' A non-zero IdSanad for this sheet in soratVazyat1 is shown in t4 and locks the date,
            ' bank and related inputs; zero, empty or no row clears t4 and unlocks them.
            dtab_s = objDbfunctions.FunQry(" select IdSanad from soratVazyat1   where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab_s.Rows.Count > 0 AndAlso Val(dtab_s.Rows(0).Item("IdSanad").ToString) <> 0 Then
                t4.Text = Val(dtab_s.Rows(0).Item("IdSanad").ToString)
            Else
                t4.Text = ""
            End If
            Try
                If t4.Text.Trim <> "" Then
                    TextBox2.Enabled = False
                    TextBoxX4.Enabled = False
                    TIdBank.Enabled = False
                    ComboBox19.Enabled = False
                    ComboBox1.Enabled = False
                    TextBox3.Enabled = False

                Else
                    TextBox2.Enabled = True
                    TextBoxX4.Enabled = True
                    TIdBank.Enabled = True
                    ComboBox19.Enabled = True
                    ComboBox1.Enabled = True
                    TextBox3.Enabled = True
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The next sheet number is the highest code_s stored for this year and codes plus one; when
    ''' the maximum comes back as empty text, Val gives 0 and the result is 1.
    ''' </summary>
    Public Function max_cod() As Integer
        Return CInt(Val(objDbfunctions.FunQry(" select max(code_s) as max from soratVazyat1 where  salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString) + 1)
    End Function

End Class
