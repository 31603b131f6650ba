' Prints the form's documents by reading rows from the print_nagdevagozarii_show view, filtered by
' fiscal year, organisation codes and the document number in t1. print sends those rows to
' print_asli for the main slip and then to separate bank print routines, chosen by each row's
' format_chap_chek value. The shared field dt_show_print carries the rows into whichever print
' routine runs next, so each query fills it just before its printer is called. t1_Leave uses
' test_shabake to check whether another user has the same number open before insert runs. Option
' Compare Text makes string comparisons in this code case-insensitive.
Option Compare Text

Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the main report from dt_show_print, which the caller must fill first. With taki True,
    ''' the amount in words comes from the first row's mablag_chek and the report opens in the
    ''' preview dialog. Otherwise it comes from t7 and goes straight to the printer. The report is
    ''' closed and disposed at the end in both cases.
    ''' </summary>
    Public Sub print_asli(Optional ByVal taki As Boolean = False)
        Dim rep As New nagde_chek

        rep.SetDataSource(dt_show_print)
        ' chap_samat is True only while seting runs on this report, and it is reset to False right
        ' after.
        chap_samat = True
        seting(rep)
        chap_samat = False
        rep.SetParameterValue("name_sh", name_shercat)
        ' r1 chooses between two title texts: cashing the cheque when checked, handing it over to
        ' the bank when unchecked. The same choice drives the variz label below.
        If r1.Checked = True Then
            rep.SetParameterValue("noe_chap", "نقد کردن چک")
        Else
            rep.SetParameterValue("noe_chap", "واگذاری چک به بانک")
        End If
        rep.SetParameterValue("shomare", Trim(t1.Text))
        rep.SetParameterValue("date", Trim(t2.Text))
        rep.SetParameterValue("shomare_s", Trim(t3.Text))
        rep.SetParameterValue("sharh", Trim(t6.Text))
        If r1.Checked = True Then
            rep.SetParameterValue("variz", "واریز به حساب")
        Else
            rep.SetParameterValue("variz", "واگذاری به حساب")
        End If
        rep.SetParameterValue("tarikh", Trim(date_roze))
        If taki = True Then
            rep.SetParameterValue("mablag_horofi", DateFunction.mablaghorofi(dt_show_print.Rows(0)("mablag_chek").ToString))
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            ' Clearing the source after the modal dialog closes keeps the shared viewer from
            ' holding the report that is disposed below.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        Else
            rep.SetParameterValue("mablag_horofi", DateFunction.mablaghorofi(t7.Text))
            Try
                ' Prints one collated copy of pages 1 to 1000. Any print error is shown to the
                ' user in a message.
                rep.PrintToPrinter(1, True, 1, 1000)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
        rep.Close()
        rep.Dispose()


    End Sub
    ''' <summary>
    ''' Entry point for printing. An id of 0 prints every row of document t1 after a confirmation.
    ''' An id above 0, together with the five bank codes, narrows every query to one row and sets
    ''' taki, which skips the confirmation and sends print_asli to the preview.
    ''' </summary>
    Public Sub print(ByVal id As Integer, ByVal code_g_bankr As Integer, ByVal code_k_bankr As Integer, _
                     ByVal code_m_bankr As Integer, ByVal code_t_bankr As Integer, ByVal code_t2_bankr As Integer)
        ' And binds tighter than Or, so this reads as (both print buttons disabled) Or (t3 is
        ' zero), and either case stops printing. For example, with both buttons enabled and t3
        ' holding "0", the method still exits.
        If ToolStripButton10.Enabled = False And ToolStripSplitButton1.Enabled = False Or Val(t3.Text) = 0 Then Exit Sub
        Dim dt As DataTable

        Dim taki As Boolean
        taki = False
        ' When NoeMali is not 3, the address comes from the system database for the company whose
        ' database_name matches. When it is 3, it comes from dehyari by the organisation codes.
        If NoeMali <> 3 Then
            dt_adress = objDbfunctions.FunQry_sys(" select  address,tel  from Address_shercat where id_shercat in (select id from shercat where database_name='" & DatabaseName & "')", ClsFunction.DataType.DataTable)
        Else
            dt_adress = objDbfunctions.FunQry(" select adress as address,tel as tel  from dehyari where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If

        ' An empty result gets a placeholder row of two blanks, so dt_adress is never left without
        ' rows.
        If dt_adress.Rows.Count < 1 Then
            dt_adress.Rows.Add(New Object() {" ", " "})
        End If
        Dim str_id As String
        str_id = ""
        If id > 0 Then
            ' This filter reaches every later query through str_id, so a single-row print stays
            ' limited to that row throughout.
            str_id = " and id='" & id & "' and code_g_bankr='" & code_g_bankr & "' and code_k_bankr='" & code_k_bankr & "' and code_m_bankr='" & code_m_bankr & "' and code_t_bankr='" & code_t_bankr & "' and code_t2_bankr='" & code_t2_bankr & "' "
            taki = True
        End If

        dt = New DataTable
        ' Only the row count of this result is used, as the test below, before dt is replaced.
        dt = objDbfunctions.FunQry("SELECT DISTINCT code_g_bankr, code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr  from  print_nagdevagozarii_show where    salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
        If taki = False Then

            If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه فوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If


        ' With r1 unchecked and matching rows, only rows whose format_chap_chek sorts below '1' as
        ' text go to print_asli. In every other case, all rows of the document go to it.
        If dt.Rows.Count > 0 And r1.Checked = False Then
            dt = objDbfunctions.FunQry("SELECT DISTINCT code_g_bankr, code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr  from  print_nagdevagozarii_show where  format_chap_chek<'1' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                dt_show_print = objDbfunctions.FunQry("SELECT *  from  print_nagdevagozarii_show where   format_chap_chek<'1' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
                If dt_show_print.Rows.Count > 0 Then
                    print_asli(taki)
                End If
            End If
        Else


            dt_show_print = objDbfunctions.FunQry("SELECT *  from  print_nagdevagozarii_show where     salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
            If dt_show_print.Rows.Count > 0 Then
                print_asli(taki)
                ' A checked r1 needs only the main slip, so the bank-format passes are skipped. If
                ' no rows were found, control falls through, but each later pass also tests r1
                ' before loading or printing.
                If r1.Checked = True Then
                    Exit Sub

                End If
            End If
        End If

        ' Rows with format 1 or 3 are printed one at a time. Before each one, dt_bank is filled
        ' with that row's bank account details, leaving out accounts whose format is '0'.
        dt_show_print = objDbfunctions.FunQry("SELECT *  from  print_nagdevagozarii_show where ( format_chap_chek='1' or format_chap_chek='3') and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)

        If dt_show_print.Rows.Count > 0 And r1.Checked = False Then
            For i As Integer = 0 To dt_show_print.Rows.Count - 1
                dt_bank = objDbfunctions.FunQry("SELECT     shomare_hesab, name_hesab, adress, tel, noe_hasab, format_chap_chek, chek, fax, code_b, code_shobe, code_sh, name, name_b FROM  moshakhasat_bank_show  where salmali=" & Val(id_salmali) & " and code_g=" & Val(dt_show_print.Rows(i)("code_g_bankr").ToString) & " and code_k=" & Val(dt_show_print.Rows(i)("code_k_bankr").ToString) & " and code_m=" & Val(dt_show_print.Rows(i)("code_m_bankr").ToString) & " and code_t=" & Val(dt_show_print.Rows(i)("code_t_bankr").ToString) & " and code_t2=" & Val(dt_show_print.Rows(i)("code_t2_bankr").ToString) & " and format_chap_chek<>'0'  and code_a='" & code_a & "'  and Expr1='" & code_sh & "' and Expr2='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                ' The last argument is the row's 1-based position, so the first row passes 1.
                print_form_badoncharchob_taki(Val(dt_show_print.Rows(i)("format_chap_chek").ToString), Val(dt_show_print.Rows(i)("code_g_bankr").ToString), Val(dt_show_print.Rows(i)("code_k_bankr").ToString), Val(dt_show_print.Rows(i)("code_m_bankr").ToString), Val(dt_show_print.Rows(i)("code_t_bankr").ToString), Val(dt_show_print.Rows(i)("code_t2_bankr").ToString), taki, i + 1)

            Next
        End If

        ' Format 2 rows are grouped by distinct bank code set. Each group is reloaded into
        ' dt_show_print and printed with print_form, giving one call per bank account. For
        ' example, three rows spread over two accounts produce two print_form calls.
        dt = objDbfunctions.FunQry("SELECT DISTINCT code_g_bankr, code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr  from  print_nagdevagozarii_show where  format_chap_chek='2' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows.Count > 0 And r1.Checked = False Then

                    dt_show_print = objDbfunctions.FunQry("SELECT *  from  print_nagdevagozarii_show where  code_g_bankr=" & Val(dt.Rows(i)("code_g_bankr").ToString) & " and code_k_bankr=" & Val(dt.Rows(i)("code_k_bankr").ToString) & " and code_m_bankr=" & Val(dt.Rows(i)("code_m_bankr").ToString) & " and code_t_bankr=" & Val(dt.Rows(i)("code_t_bankr").ToString) & " and code_t2_bankr=" & Val(dt.Rows(i)("code_t2_bankr").ToString) & " and format_chap_chek='2' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)

                End If

                If dt_show_print.Rows.Count > 0 Then
                    print_form(taki)
                End If
            Next

        End If

        ' Format 4 rows are grouped by bank code set in the same way and printed with print_form2.
        dt = objDbfunctions.FunQry("SELECT DISTINCT code_g_bankr, code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr,format_chap_chek  from  print_nagdevagozarii_show where  format_chap_chek='4' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            For i As Integer = 0 To dt.Rows.Count - 1

                If dt.Rows.Count > 0 And r1.Checked = False Then
                    dt_show_print = objDbfunctions.FunQry("SELECT *  from  print_nagdevagozarii_show where  code_g_bankr=" & Val(dt.Rows(i)("code_g_bankr").ToString) & " and code_k_bankr=" & Val(dt.Rows(i)("code_k_bankr").ToString) & " and code_m_bankr=" & Val(dt.Rows(i)("code_m_bankr").ToString) & " and code_t_bankr=" & Val(dt.Rows(i)("code_t_bankr").ToString) & " and code_t2_bankr=" & Val(dt.Rows(i)("code_t2_bankr").ToString) & " and format_chap_chek='4' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code='" & Val(t1.Text) & "'  " & str_id, ClsFunction.DataType.DataTable)
                End If


                If dt_show_print.Rows.Count > 0 Then
                    print_form2(taki)
                End If
            Next
        End If


    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' All zeros means the whole document in t1, printed directly after the confirmation.
        print(0, 0, 0, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' On a conflict with another user's open document, focus goes back to t1 and nothing is
    ''' inserted; otherwise insert runs.
    ''' </summary>
    Private Sub t1_Leave(sender As Object, e As EventArgs) Handles t1.Leave
        If Not test_shabake() Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' An empty t1 leaves without inserting.
        If Trim(t1.Text) <> "" Then
            insert()
        End If
    End Sub
    ''' <summary>
    ''' Returns False only when FrmFlagShow in the system database has an entry for this form with
    ''' the same number, fiscal year and organisation codes under a different user code, and t1
    ''' differs from TextBox22. In that case it stores that user's name in namekarbar for the
    ''' caller's message. An empty t1 returns True.
    ''' </summary>
    Private Function test_shabake() As Boolean
        Dim res As Boolean = True
        Dim dtr As DataTable
        If Trim(t1.Text) <> "" Then
            dtr = New DataTable
            dtr = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtr.Rows.Count > 0 Then
                ' A t1 equal to TextBox22 counts as no conflict. Under Option Compare Text this
                ' comparison ignores case.
                If Trim(t1.Text) <> Trim(TextBox22.Text) Then
                    namekarbar = Trim(dtr.Rows(0)("NameKarbar").ToString)
                    res = False
                End If
            End If
        End If
        Return res
    End Function
End Class
