' Saves the current sheet from the grid, but only after a chain of guards has passed. The guards
' reject an already saved sheet and closed accounts for this fiscal year and scope codes. They
' also require the buyer or contract number that ComboBox19 calls for, default accounts for any
' value added or discount amount, a valid date and a receiving location. After sabt1, del_k and
' db_show run, every grid row must share one date and a compatible receiving location. The last
' row's account codes are kept in public fields, and they decide whether the receiving account is
' the bank account. The save ends either in Form_sabt_sanada or by marking t4.Tag and calling
' t4textChanged directly.
Option Compare Text

Imports calriro.Fensaro.Classes.Data
Imports Fensaro.Classes.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports calriro.Class_Chek
Imports DevComponents.DotNetBar


Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaro3 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX_fensaro4 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX_fensaro2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents CheckBoxX3 As DevComponents.DotNetBar.Controls.CheckBoxX
  
    ''' <summary>
    ''' Filled from column 31 of the last grid row that sabt reads.
    ''' </summary>
    Public RSanad As Integer

    ''' <summary>
    ''' Holds the trimmed column 24 date; sabt resets it to empty before the row loop so the first
    ''' row sets it and later rows must match it.
    ''' </summary>
    Public date_sanad As String
    Public Shomare_sanad As String
    ''' <summary>
    ''' Receiving location code from column 22; under Option Compare Text its comparisons ignore
    ''' case.
    ''' </summary>
    Public CodeHpay As String
    ''' <summary>
    ''' Declared as String but filled with Val results, so tests such as gpay = 1 rely on implicit
    ''' conversion. SumMabpay is a running total of column 13.
    ''' </summary>
    Public gpay, kpay, mpay, t1pay, t2pay, SumMabpay As String
    ''' <summary>
    ''' Guards before sabt1 exit without calling it; the amount and row checks after it only run
    ''' once sabt1, del_k and db_show have executed.
    ''' </summary>
    Private Sub sabt()
        Dim dt As DataTable


        '---------------------تکراری نباشد
        If Val(t4.Text) > 0 Or Val(t4.Tag) <> 0 Then
            Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Try
            ' Clearing the current cell and calling EndEdit commits a pending cell edit so the row
            ' loop reads committed values; failures are ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        'تمام سلول ها
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try


        dt = New DataTable
        ' Any noe 1 or 2 row for the same fiscal year and five scope codes means the accounts are
        ' closed, so nothing is saved.
        dt = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" &
                                   code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Index 0 needs a buyer and index 2 a contract number; any other index passes both checks.
        If ComboBox19.SelectedIndex = 0 And TextBoxX4.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا خریدار را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If ComboBox19.SelectedIndex = 2 And ShGarardad.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره قرارداد را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ShGarardad.Focus()
            Exit Sub
        End If




        If DataGridView1.Rows.Count > 0 Then


            Dim dx As New DataTable
            ' Commas are stripped because Val stops at the first non-numeric character, so "1,250"
            ' would read as 1 instead of 1250.
            If Val(Replace(TextboxX_fensaro3.Text, ",", "")) > 0 Then

                dx = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=31 and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" &
                                                               code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dx.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "برای ارزش افزوده در تنظیمات حساب پیش فرض انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' The settings dialog opens modally, then the method exits, so the user must
                    ' start the save again after choosing the default account.
                    Form_Tanzimat1.ShowDialog()
                    Exit Sub
                End If

            End If
            ' Same check as for value added, but with r=32 for the discount amount.
            If Val(Replace(TextboxX_fensaro2.Text, ",", "")) > 0 Then
                dx = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=32 and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" &
                                            code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dx.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "برای تخفیف در تنظیمات حساب پیش فرض انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Form_Tanzimat1.ShowDialog()
                    Exit Sub
                End If


            End If
            If chek_date(Trim(TextBox2.Text)) = False Then Exit Sub

            If TNameBank.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا محل دریافت را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' These three calls run before the amount check and row checks below, so a failure
            ' there returns after they have already run.
            Call sabt1()

            Call del_k()
            Call db_show()



            ' An empty or zero total in TextboxX_fensaro4 stops the save here.
            If Val(Replace(TextboxX_fensaro4.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            If DataGridView1.Rows.Count > 0 Then

                Dim index As Integer = 0
                Try
                    DataGridView1.EndEdit()
                Catch ex As Exception
                End Try
                Dim entekhab_shode As Boolean = False
                date_sanad = ""
                Shomare_sanad = ""
                CodeHpay = ""
                ' Payment fields are reset so values from an earlier call cannot leak into this
                ' comparison.
                gpay = "0"
                kpay = "0"
                mpay = "0"
                t1pay = "0"
                t2pay = "0"
                SumMabpay = 0
                ' Every row is used, so entekhab_shode ends True whenever the grid has rows. A row with a
                ' non-zero column 25 stops the whole save.
                For index = 0 To DataGridView1.Rows.Count - 1

                    If True Then
                        entekhab_shode = True
                        ' Each cell is read with Value.ToString, so every used column from 13 to
                        ' 31 must hold a value in every row.
                        If Val(DataGridView1.Rows(index).Cells(25).Value.ToString) <> 0 Then
                            Pmsgbox.ShowMessage(1, "از ردیف های انتخابی قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If

                        ' The first row only sets the date; each later row must equal it.
                        If date_sanad <> "" Then
                            If Trim(DataGridView1.Rows(index).Cells(24).Value.ToString) <> date_sanad Then
                                Pmsgbox.ShowMessage(1, "تاریخ ردیف های انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If
                        End If
                        date_sanad = Trim(DataGridView1.Rows(index).Cells(24).Value.ToString)


                        If CodeHpay <> "" Then
                            ' gpay and kpay still hold the previous row's values here. Differing
                            ' location codes stop the save only when that previous row, or the
                            ' current row (column 21 equal to 1 and column 22 equal to
                            ' code_k_bank), is a bank entry. Example: "8" then "9" with neither
                            ' row a bank entry passes.
                            If Trim(DataGridView1.Rows(index).Cells(22).Value.ToString) <> CodeHpay And ((gpay = 1 And kpay = code_k_bank) Or (Val(DataGridView1.Rows(index).Cells(21).Value.ToString) = 1 And Val(DataGridView1.Rows(index).Cells(22).Value.ToString) = code_k_bank)) Then
                                Pmsgbox.ShowMessage(1, "محل دریافت ردیف های انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                Exit Sub
                            End If
                        End If


                        CodeHpay = Trim(DataGridView1.Rows(index).Cells(22).Value.ToString)


                        ' These are overwritten on every pass, so after the loop they hold the
                        ' last row's values. Only SumMabpay accumulates; for example, column 13
                        ' values 100 and 250 give 350.
                        gpay = Val(DataGridView1.Rows(index).Cells(26).Value.ToString)
                        kpay = Val(DataGridView1.Rows(index).Cells(27).Value.ToString)
                        mpay = Val(DataGridView1.Rows(index).Cells(28).Value.ToString)
                        t1pay = Val(DataGridView1.Rows(index).Cells(29).Value.ToString)
                        t2pay = Val(DataGridView1.Rows(index).Cells(30).Value.ToString)
                        RSanad = Val(DataGridView1.Rows(index).Cells(31).Value.ToString)
                        SumMabpay = SumMabpay + Val(DataGridView1.Rows(index).Cells(13).Value.ToString)
                    End If


                Next
                If entekhab_shode = False Then
                    Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If


            ' The last row's codes are copied into g1, k1, m1, t1 and t2.
            g1 = gpay
            k1 = kpay
            m1 = mpay
            t1 = t1pay
            t2 = t2pay


            Dim hesab_banki As Boolean = False
            ' When code_m_bank is 0, g1 = 1 and k1 = code_k_bank are enough. When it is, say, 5,
            ' m1 must also equal 5.
            If code_m_bank > 0 Then
                If g1 = 1 And k1 = code_k_bank And m1 = code_m_bank Then
                    hesab_banki = True
                End If
            ElseIf g1 = 1 And k1 = code_k_bank Then
                hesab_banki = True
            End If
            If hesab_banki = False Then

            Else
                Dim kotrol_sh_chek As Boolean = False
                ' The flag is fetched as a Byte and stored in a Boolean, so any non-zero value
                ' reads as True.
                kotrol_sh_chek = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" &
                               code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)
                If kotrol_sh_chek = False Then 'کنترل گردش شماره چک ممنوع باشد
                End If
            End If
            ' Index 2 or a checked CheckBoxX3 skips the voucher dialog. The Tag set in that branch
            ' also makes the opening guard reject the next call.
            If ComboBox1.SelectedIndex <> 2 And CheckBoxX3.Checked = False Then
                Form_sabt_sanada.ShowDialog()
            Else
                t4.Tag = "-1"
                t4textChanged(Nothing, Nothing)
            End If

        End If


    End Sub

End Class
