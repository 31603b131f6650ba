' Checks a selection of ticked grid rows before a payment document is recorded, then opens the
' recording dialog. sabt runs a chain of guards: closed accounts, default accounts for the amounts
' in two text boxes, the date and the payment place. It then calls sabt1, del_k and db_show and
' collects values from the ticked rows into the public fields. Those fields are copied into g1 to
' t2. When the payment account matches the configured bank account, cheque control is on and
' unused cheques exist, a cheque-details dialog may open before Form_sabt_sanada. Each guard that
' fails leaves early, most after showing a message.
Option Compare Text
Imports calriro.fensaroTexbox

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives cell 31 of the last ticked row; with several rows ticked, only the final row's
    ''' value survives.
    ''' </summary>
    Public RSanad As Integer
    ''' <summary>
    ''' Filled by the selection loop in sabt; date_sanad and CodeHpay stay empty until the first
    ''' ticked row, which lets the equality checks skip that row.
    ''' </summary>
    Public date_sanad, Shomare_sanad, CodeHpay As String
    ''' <summary>
    ''' Account code parts and the amount total, stored as strings holding Val results; sabt resets
    ''' them to "0" before each pass and later copies the account parts into g1 to t2.
    ''' </summary>
    Public gpay, kpay, mpay, t1pay, t2pay, SumMabpay As String

    ''' <summary>
    ''' Its numeric value, with commas removed, decides whether a default account with r=31 must
    ''' exist.
    ''' </summary>
    Friend WithEvents TextboxX_fensaro3 As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' Its numeric value, with commas removed, decides whether a default account with r=32 must
    ''' exist.
    ''' </summary>
    Friend WithEvents TextboxX_fensaro2 As fensaro.TextboxX_fensaroAll


    ''' <summary>
    ''' Order matters: pending grid edits are committed first, the guards run before sabt1, del_k
    ''' and db_show are called, and the amount check and row loop run only after those calls.
    ''' </summary>
    Private Sub sabt()
        Try
            ' Clearing the current cell and calling EndEdit push a pending edit, such as a
            ' checkbox tick, into the rows; errors are swallowed so a grid with nothing to commit
            ' does not stop the method.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        Try
            DataGridView1.EndEdit()

        Catch ex As Exception

        End Try

        Dim Ftable2 As DataTable = New DataTable
        ' Any sanad row of type 1 or 2 for this fiscal year and unit codes blocks the whole
        ' method.
        Ftable2 = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        If Ftable2.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        If Not DataGridView1.Rows.Count > 0 Then
            Exit Sub
        End If


        Dim dbt_sotooh As New DataTable
        ' Commas are stripped because the box shows grouped digits; "1,250" becomes 1250 and
        ' triggers the check, while empty text gives 0 and skips it.
        If Val(Replace(TextboxX_fensaro3.Text, ",", "")) > 0 Then

            dbt_sotooh = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=31" & " and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

            If dbt_sotooh.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای ارزش افزوده در تنظیمات حساب پیش فرض انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Form_Tanzimat1.ShowDialog()
                Exit Sub
            End If
        End If

        If Val(Replace(TextboxX_fensaro2.Text, ",", "")) > 0 Then

            dbt_sotooh = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=32" & " and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

            If dbt_sotooh.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای تخفیف در تنظیمات حساب پیش فرض انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Form_Tanzimat1.ShowDialog()
                Exit Sub
            End If
        End If

        ' chek_date alone decides validity; this method shows no message of its own when it fails.
        If chek_date(Trim(TextBox2.Text)) Then
        Else

            Exit Sub
        End If

        If TNameBank.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا محل پرداخت را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        sabt1()
        del_k()
        db_show()


        ' This check runs after sabt1, del_k and db_show, so a zero amount still leaves their
        ' effects in place.
        If Val(Replace(TextboxX_fensaro4.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If DataGridView1.Rows.Count > 0 Then
            Dim row As Integer = 0

            Try
                DataGridView1.EndEdit()

            Catch ex As Exception

            End Try
            Dim sabt_shod As Boolean = False
            date_sanad = ""
            Shomare_sanad = ""
            CodeHpay = ""
            gpay = "0"
            kpay = "0"
            mpay = "0"
            t1pay = "0"
            t2pay = "0"
            SumMabpay = "0"
            ' Only rows with cell 1 ticked take part; each must have zero in cell 25 and share one
            ' date in cell 24.
            For row = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(row).Cells(1).Value = True Then
                    sabt_shod = True
                    If Val(DataGridView1.Rows(row).Cells(25).Value.ToString) <> 0 Then

                        Pmsgbox.ShowMessage(1, "از ردیف های انتخابی قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If


                    If date_sanad <> "" Then
                        If Trim(DataGridView1.Rows(row).Cells(24).Value.ToString) <> date_sanad Then

                            Pmsgbox.ShowMessage(1, "تاریخ ردیف های انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    End If
                    date_sanad = Trim(DataGridView1.Rows(row).Cells(24).Value.ToString)


                    If CodeHpay <> "" Then
                        ' gpay and kpay still hold the previous ticked row's values here, because
                        ' they are reassigned below. A differing payment place is rejected only
                        ' when that previous row or this row is on the bank account, so two
                        ' different non-bank places pass.
                        If Trim(DataGridView1.Rows(row).Cells(22).Value.ToString) <> CodeHpay _
                            And ((gpay = 1.0 And kpay = code_k_bank) Or (Val(DataGridView1.Rows(row).Cells(21).Value.ToString) = 1.0 And Val(DataGridView1.Rows(row).Cells(22).Value.ToString) = code_k_bank)) Then

                            Pmsgbox.ShowMessage(1, "محل پرداخت ردیف های انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    End If
                    CodeHpay = Trim(DataGridView1.Rows(row).Cells(22).Value.ToString)


                    gpay = Val(DataGridView1.Rows(row).Cells(26).Value.ToString)
                    kpay = Val(DataGridView1.Rows(row).Cells(27).Value.ToString)
                    mpay = Val(DataGridView1.Rows(row).Cells(28).Value.ToString)
                    t1pay = Val(DataGridView1.Rows(row).Cells(29).Value.ToString)
                    t2pay = Val(DataGridView1.Rows(row).Cells(30).Value.ToString)
                    RSanad = Val(DataGridView1.Rows(row).Cells(31).Value.ToString)

                    ' Two ticked rows with 1500 and 2500 in cell 13 take SumMabpay from "0" to
                    ' 1500, then to 4000.
                    SumMabpay = CDbl(SumMabpay) + Val(DataGridView1.Rows(row).Cells(13).Value.ToString)

                End If

            Next
            If sabt_shod = False Then
                Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If


        ' With several ticked rows, the account parts come from the last one.
        g1 = gpay
        k1 = kpay
        m1 = mpay
        t1 = t1pay
        t2 = t2pay


        Dim hesab_banki As Boolean = False
        ' When code_m_bank is set, the third level must match too; otherwise matching the first
        ' two levels is enough.
        If code_m_bank > 0 Then
            If g1 = 1 And k1 = code_k_bank And m1 = code_m_bank Then
                hesab_banki = True
            End If
        Else
            If g1 = 1 And k1 = code_k_bank Then
                hesab_banki = True
            End If
        End If
        If hesab_banki = False Then
            GoTo tafz
        End If
        Dim kotrol_sh_chek As Boolean = False
        ' With this flag off, cheque handling is skipped and the recording dialog opens directly.
        kotrol_sh_chek = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.Byte)
        If kotrol_sh_chek = False Then
            GoTo tafz
        End If
        ' When t4 is empty, the cheque steps run only if at least one cheque for this account has
        ' vazeat 0 or null.
        If t4.Text = "" Then

            Ftable2 = objDbfunctions.FunQry("SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & g1 & "'  and  code_kb ='" & k1 & "' and code_mb ='" & m1 & "' and  code_tb ='" & t1 & "'  and  code_t2b ='" & t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null) ", DataType.DataTable)
            If Ftable2.Rows.Count < 1 Then
                GoTo tafz
            End If
        End If

        t4.Text = ""
        Form_moshakhasat_chek2.db_show()
        ' The cheque dialog opens only when t1 on that form is below 1 after db_show.
        If Val(Form_moshakhasat_chek2.t1.Text) < 1 Then
            Form_moshakhasat_chek2.ShowDialog()
        End If
' Every path that passes the guards, whether on the bank account or not, ends here.
tafz:
        Form_sabt_sanada.ShowDialog()
    End Sub


End Class
