' Handles three events of a payroll form. Choosing an item in c3 shows or hides the filter
' controls. Typing in ta1 is reformatted into a year/month/day mask. The toolbar button exports
' one month's payments to an Excel template: it reads the payment rows for the code in t1, the
' year in t6 and the month in c1, finds each person's account number in effect on the first of
' that month, and collects the rows in a DataSet1 table. It then writes a header and one line per
' person into PostBank.xlt in the set_data.buffer folder. Every query is also filtered by the
' set_data location codes.
Imports System.Data.OleDb
Imports System
Imports System.Globalization.CultureInfo
Imports System.Threading
Imports Microsoft.Office.Interop

Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 hides the date box and both chekad controls. Any other index shows the chekad pair,
    ''' selects its first item and fills the year box with the first four characters of the Shamsi
    ''' form of dRemoteDate. Any error is swallowed.
    ''' </summary>
    Private Sub c3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.SelectedIndexChanged
        Try

            If c3.SelectedIndex = 0 Then
                LabelX20.Visible = False
                ta1.Visible = False

                LabelX22.Visible = False
                TextboxX_chekadAll1.Visible = False

                LabelX21.Visible = False
                Combobox_chekad1.Visible = False
            Else
                LabelX20.Visible = False
                ta1.Visible = False

                LabelX22.Visible = True
                TextboxX_chekadAll1.Visible = True

                LabelX21.Visible = True
                Combobox_chekad1.Visible = True
                Combobox_chekad1.SelectedIndex = 0
                TextboxX_chekadAll1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            End If
            ' ta1 is cleared in both branches, so a date typed for the earlier choice does not
            ' carry over.
            ta1.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Slashes are stripped, the digits go through Val, and the mask is applied again, so
    ''' "14020105" becomes "1402/01/05". Setting Text raises this event again, but the second pass
    ''' gives the same text, so the loop stops. The caret is moved to the end so typing can
    ''' continue.
    ''' </summary>
    Private Sub ta1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ta1.TextChanged
        If Trim(ta1.Text) <> "//" And Trim(ta1.Text) <> "" Then
            ta1.Text = Format(Val(Replace(ta1.Text, "/", "")), "####/##/##")
            ta1.SelectionStart = Len(ta1.Text)
        Else
            ta1.Clear()
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        Dim dt As New DataTable
        ' Takes the first active bank row that matches the form's code_g to code_t2 values.
        dt = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & _
                                   "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim name_bank As String = ""
        If (dt.Rows.Count > 0) Then
            name_bank = Trim(dt.Rows(0).Item(0).ToString)
        End If
        ' mablag_k is the sum of seven payment columns, computed in SQL. The GROUP BY lists every
        ' selected column, so identical rows collapse into one.
        dt = objDbfunctions.FunQry("SELECT     code_p, name_p + ' ' + family_p as name, family_p, code_h, name_h, code_g, code_k, code_m, code_t, azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi as mablag_k, code_t2 FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(t1.Text) & "' and    sal='" & Val(t6.Text) & _
                                     " ' and   mah='" & Val(c1.SelectedIndex + 1) & " ' and  salmali='" & set_data.id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,code_t2,PayanKar,refahi ", ClsFunction.DataType.DataTable)

        ' With no payment rows, the export ends without any message.
        If dt.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim listify As New DataSet1
        Dim sum As Double = 0
        For j = 0 To dt.Rows.Count - 1
            Dim noe_pardakht As String = ""
            Dim mablag_ka As Long
            Dim dt_pardakht As New DataTable
            ' Val returns a Double, and assigning it to a Long rounds it.
            mablag_ka = Val(dt.Rows(j).Item("mablag_k").ToString)
            ' The subquery finds the latest tarikh_ejra on or before year/month/01, and the outer
            ' query keeps that date's rows. For example, t6 = 1402 with c1 at index 2 compares
            ' against "1402/" & set_mah(3) & "/01".
            dt_pardakht = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(j).Item(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(j).Item(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
            If (dt_pardakht.Rows.Count > 0) Then
                noe_pardakht = Trim(dt_pardakht.Rows(0).Item(0).ToString)
            End If
            ' The first person without an account stops the whole export, and the rows collected
            ' so far are dropped.
            If noe_pardakht = "" Then
                Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            If noe_pardakht <> "" Then
                Dim drr As DataRowCollection = listify.Tables("list_hogog_bang").Rows
                ' Columns are row number, code_p, full name, account and amount. Indexes 3 and 4
                ' are read back when the sheet is filled.
                drr.Add(j + 1, Trim(dt.Rows(j).Item(0).ToString), Trim(dt.Rows(j).Item(1).ToString), noe_pardakht, mablag_ka)
                sum = sum + mablag_ka
            Else
                noe_pardakht = "0"
            End If
        Next
        If listify.Tables("list_hogog_bang").Rows.Count > 0 Then

            ' Reads the organization's own account number for the debit line of the header.
            dt = objDbfunctions.FunQry("SELECT Shomarehesab from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & _
                                    "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim codeSazman As String = ""
            If (dt.Rows.Count > 0) Then
                codeSazman = Trim(dt.Rows(0).Item(0).ToString)
            End If

            Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            ' Excel interop runs under the en-US culture until the sheet has been filled and shown, or
            ' has failed.
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Try

            Dim myExcel As Excel.Application = New Excel.Application
            myExcel.Workbooks.Open(set_data.buffer & "\PostBank.xlt")
            ' UserControl keeps Excel open under the user's control once the workbook is shown.
            myExcel.UserControl = True

            Dim Wsheet
            Wsheet = myExcel.Sheets(1)

            ' Row 2 holds "1", the person count and the total. Row 3 holds the organization
            ' account, the same total, "D" and a description. Person lines start at row 4 and are
            ' marked "C", so the debit equals the sum of the credits.
            Wsheet.cells(2, 1) = "1"
            Wsheet.cells(2, 3) = listify.Tables("list_hogog_bang").Rows.Count
            Wsheet.cells(2, 5) = sum
            Wsheet.cells(3, 1) = codeSazman
            Wsheet.cells(3, 3) = sum
            Wsheet.cells(3, 5) = "D"
            ' When NoeMali is 3, the header description uses the first wording; any other value
            ' uses the second.
            If set_narmafzar.NoeMali = 3 Then
                Wsheet.cells(3, 7) = "حقوق " & Trim(DateFunction.set_name_mah(c1.SelectedIndex + 1).ToString) & " دهیاری"
            Else
                Wsheet.cells(3, 7) = "حقوق " & Trim(DateFunction.set_name_mah(c1.SelectedIndex + 1).ToString) & " شهرداری"
            End If
            For j = 0 To listify.Tables("list_hogog_bang").Rows.Count - 1
                Wsheet.cells(j + 4, 1) = listify.Tables("list_hogog_bang").Rows(j).Item(3).ToString.Trim
                Wsheet.cells(j + 4, 3) = listify.Tables("list_hogog_bang").Rows(j).Item(4).ToString.Trim
                Wsheet.cells(j + 4, 5) = "C"
                ' The line ends with characters 3 and 4 of t12, so "1402" gives "02".
                Wsheet.cells(j + 4, 7) = "حقوق " & Trim(DateFunction.set_name_mah(c1.SelectedIndex + 1).ToString) & " " & Mid(t12.Text, 3, 2)
            Next
            Wsheet = Nothing

            myExcel.Columns.AutoFit()
            myExcel.Rows.AutoFit()

            ' Excel is made visible only after filling, and the workbook is neither saved nor
            ' closed.
            myExcel.Visible = True
            Finally
            ' The culture is restored even when Excel fails. With no Catch, the Excel error still
            ' reaches the caller.
            Thread.CurrentThread.CurrentCulture = oldCI
            End Try
        End If
    End Sub

End Class
