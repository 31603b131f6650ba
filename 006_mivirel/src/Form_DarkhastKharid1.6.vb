' Handles saving, un-registering, deleting and printing one purchase request. The request is a
' header row in Darkhastkharid1 with line rows in Darkhastkharid2, keyed by the number in t1 and
' by codesalmali. Every command runs on the shared Form_voroda.con, which is never opened here, so
' it must already be open. TextBox10 holds the request's registered state and TextBox22 must match
' t1 before any state change is allowed. For printing, Adad and Three turn the amount in t10 into
' Persian words, which are written to table mab before the Crystal report is shown.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes incomplete lines of the current request, then removes its header if no lines are
    ''' left. The line delete must run first because the header delete checks Darkhastkharid2 for
    ''' remaining rows.
    ''' </summary>
    Private Sub del_k()
        'حذف کالای خالی
        Dim comm_d2 As New SqlCommand()
        comm_d2.Connection = Form_voroda.con

        ' A line counts as empty when it has no item code, no quantity, a '0' in g1 or g2, or a
        ' '0' in g3 or g4. The g3 and g4 checks apply only to items listed in groh_kala with
        ' amval='1' for the same codesalmali.
        comm_d2.CommandText = " delete from  Darkhastkharid2 where  code_g=" & Val(t1.Text) & " and    (  code_k=0 or code_k is null or tadad=0 or tadad is null  or g1='0'   or g2='0'  or (g3='0' and code_k in(select code from groh_kala where amval='1' and salmali='" & codesalmali & "')) or (g4='0' and code_k in(select code from groh_kala where amval='1' and salmali='" & codesalmali & "')  ))  and salmali='" & codesalmali & "'"

        comm_d2.CommandType = CommandType.Text
        comm_d2.ExecuteNonQuery()


        Dim comm_d1 As New SqlCommand()
        comm_d1.Connection = Form_voroda.con
        ' The subquery uses the same code_g and codesalmali, so the header survives only while at
        ' least one of its lines still exists.
        comm_d1.CommandText = " delete from  Darkhastkharid1 where    code_g=" & Val(t1.Text) & " and    code_g not in (select code_g from Darkhastkharid2 where   code_g=" & Val(t1.Text) & "  and  salmali='" & codesalmali & "') and salmali='" & codesalmali & "'"
        comm_d1.CommandType = CommandType.Text
        comm_d1.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Save is delegated entirely to sabt_a.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub


    ''' <summary>
    ''' Un-registers a saved request by setting sabt back to 0, after checks on the year, ownership
    ''' and warehouse use.
    ''' </summary>
    Private Sub b_sabt()

        ' Stops silently when ClsFunction.test_bastan_salmali rejects the value in
        ' Form_main.TextBox5.
        If Not ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) Then Exit Sub

        ' t1 must equal TextBox22; otherwise the user is told another user has this code open, and
        ' nothing changes.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        'بازگشت
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then


            Dim tbl_g As New DataTable
            ' A TextBox10 that is blank or "-1" means the request is not registered, which leads
            ' to the final else message. A registered request already referenced by a g_anbar2 row
            ' (code_gKh, salmaliKh) cannot be returned, and the message shows the first matching
            ' warehouse receipt number.
            tbl_g = objDbfunctions.FunQry("select code_g from g_anbar2 where  code_gKh=" & Val(t1.Text) & " and salmaliKh='" & codesalmali & "' ", ClsFunction.DataType.DataTable)

            If tbl_g.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "درخواست فوق در قبض انبار" & Val(tbl_g.Rows(0).Item(0).ToString) & "استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                Dim comm1 As New SqlCommand()
                comm1.Connection = Form_voroda.con
                ' Only the header's sabt flag changes; the lines are left as they are.
                comm1.CommandText = " update Darkhastkharid1 set sabt=@sabt where  code_g=" & Val(t1.Text) & " and salmali='" & codesalmali & "'"
                comm1.CommandType = CommandType.Text
                comm1.Parameters.AddWithValue("@sabt", 0)
                comm1.ExecuteNonQuery()
                ' Clearing TextBox10 raises TextBox10_TextChanged, which unlocks the grid and the
                ' edit controls again.
                TextBox10.Text = ""

            End If

        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()

    End Sub


    ''' <summary>
    ''' Deletes the request only when it is unregistered, not referenced in g_anbar2, present in
    ''' Darkhastkharid1 and confirmed by the user.
    ''' </summary>
    Private Sub del()

        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Val treats blank as 0, so both blank and "0" count as unregistered here.
        If Val(TextBox10.Text) = 0 Then

            Dim tbl_g As New DataTable
            ' Unlike b_sabt, code_gKh is compared here as a quoted string.
            tbl_g = objDbfunctions.FunQry("select * from g_anbar2 where salmaliKh='" & codesalmali & "' and code_gKh='" & Val(t1.Text) & "' ", ClsFunction.DataType.DataTable)

            If tbl_g.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Dim DA1 As New SqlDataAdapter()
            Dim DA2 As New DataSet

            DA1.SelectCommand = New SqlCommand()
            DA1.SelectCommand.Connection = Form_voroda.con
            ' Loads the header only to test that it exists; the table name "factor_forosh1" is
            ' just the DataSet key.
            DA1.SelectCommand.CommandText = "SELECT * FROM  Darkhastkharid1  where  code_g=@code_g and salmali='" & codesalmali & "'"
            DA1.SelectCommand.CommandType = CommandType.Text
            DA1.SelectCommand.Parameters.AddWithValue("@code_g", t1.Text)
            DA1.Fill(DA2, "factor_forosh1")

            If DA2.Tables("factor_forosh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                    Dim comm1 As New SqlCommand()
                    comm1.Connection = Form_voroda.con
                    comm1.CommandText = " delete from Darkhastkharid1 where  code_g=@code_g and salmali='" & codesalmali & "'"
                    comm1.CommandType = CommandType.Text
                    comm1.Parameters.AddWithValue("@code_g", t1.Text)
                    comm1.ExecuteNonQuery()

                    ' comm1 is reused with its @code_g parameter still attached, so the line
                    ' delete targets the same request number.
                    comm1.CommandText = " delete from Darkhastkharid2 where  code_g=@code_g and salmali='" & codesalmali & "'"
                    comm1.CommandType = CommandType.Text
                    comm1.ExecuteNonQuery()

                    ' Also removes zamayemA rows of type Noe='2' for this number whose code_a,
                    ' code_sh, code_b, code_da and code_dy are all '0'.
                    objDbfunctions.FunQry("delete  from zamayemA where  Noe='2' and code_s =" & Val(t1.Text) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

                    ' The number is cleared before ne() is called.
                    t1.Text = ""
                    ne()

                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
            DA2 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    ''' <summary>
    ''' A lone "0" in t8 is shown as blank.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(t8.Text) = "0" Then
            t8.Text = ""
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        ' Reformats the amount with thousand separators after each edit. Commas are stripped
        ' before Val, because Val stops at the first comma; for example "1,2345" becomes 12345 and
        ' is shown as "12,345".
        t9.Text = Format(Val(Replace(t9.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Assigning Text moves the caret, so it is put back at the end to allow continued typing.
        t9.SelectionStart = Len(t9.Text)
        If Trim(t9.Text) = "0.00" Then
            t9.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks editing from the registered state held in TextBox10; "0" is first
    ''' normalised to blank.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged


        If Trim(TextBox10.Text) = "0" Then
            TextBox10.Text = ""
        End If

        ' Any nonzero value makes the grid read-only and disables the header inputs.
        If Val(TextBox10.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            t2.Enabled = False
            th.Enabled = False
            t7.Enabled = False
            ttt1.Enabled = False
            ttt2.Enabled = False
            t3.Enabled = False
            t5.Enabled = False
            TextBox1.Enabled = False
            TextBox2.Enabled = False
        Else
            ' When unregistered, the grid is editable except columns 0, 2 and 6, which stay
            ' read-only.
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            t7.Enabled = True
            ttt1.Enabled = True
            ttt2.Enabled = True
            t2.Enabled = True
            th.Enabled = True
            t3.Enabled = True
            t5.Enabled = True
            TextBox1.Enabled = True
            TextBox2.Enabled = True
        End If

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t10.TextChanged
        ' Same thousand-separator formatting as t9 but with no decimals. prints later reads this
        ' formatted text to build the amount in words.
        t10.Text = Format(Val(Replace(t10.Text, ",", "")), "###,###,###,###,###,###")
        t10.SelectionStart = Len(t10.Text)
    End Sub
    ''' <summary>
    ''' Only digits, backspace and comma pass unchanged; any other key char is overwritten.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (IsNumeric(e.KeyChar)) And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the words for the part of Number above its lowest three digits, split into trillion,
    ''' billion, million and thousand groups joined by " و ". The lowest three digits are never
    ''' read, and numbers below 1000 give an empty string, so prints handles those digits with
    ''' Three.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        ' این تابع عدد وارد شده را تبدیل به حروف می کند
        If Number = 0 Then
            Return ("صفر")
        End If
        Dim I As Byte
        Dim Count As Byte
        Dim Section(4) As Double
        Dim Thraas As String
        Dim Len1 As Byte
        Dim Len2 As Byte
        Dim Boolean_1 As Boolean
        ' Zero returns early, and any text longer than 15 characters returns the "very large" word
        ' instead.
        Thraas = Trim(Str(Number))
        Len1 = Len(Thraas)
        If Len1 > 15 Then
            Return ("بسیار بزرگ")
        End If
        ' Left-pads the text to 15 characters so that each three-character group sits at a fixed
        ' position.
        For I = 1 To (15 - Len1)
            Thraas = "0" & Thraas
        Next I
        ' Len2 is the number of 3-digit groups, rounded up and capped at 4. For 1234000 (7
        ' digits), Int(7/3+0.99)=3.
        Len2 = Int(Len1 / 3 + 0.99)
        If Len2 > 4 Then Len2 = 4
        For I = 1 To Len2
            ' The loop fills Section(4) down to Section(1) from characters 10–12, 7–9, 4–6 and
            ' 1–3. For 1234000, padded "000000001234000", this gives Section(4)=234 (thousand) and
            ' Section(3)=1 (million).
            Section(4 - I + 1) = Val(Mid(Thraas, (3 * (4 - I) + 1), 3))
        Next I
        Boolean_1 = False
        Adad = ""
        ' Boolean_1 is set once a group has been written, so " و " is placed only between groups
        ' and never at the start. Section has indexes 0–4, so Case 5 is never reached.
        For I = 0 To 4
            If Not Section(I) = 0 Then
                Select Case I
                    Case 1
                        Adad = Adad & Three(Section(I)) & " تریلیون"
                        Boolean_1 = True
                    Case 2
                        Adad = Adad & IIf(Boolean_1, " و ", "") & Three(Section(I)) & " میلیارد"
                        Boolean_1 = True
                    Case 3
                        Adad = Adad & IIf(Boolean_1, " و ", "") & Three(Section(I)) & " میلیون"
                        Boolean_1 = True
                    Case 4
                        Adad = Adad & IIf(Boolean_1, " و ", "") & Three(Section(I)) & " هزار"
                        Boolean_1 = True
                    Case 5
                        Adad = Adad & IIf(Boolean_1, " و ", "") & Three(Section(I))
                End Select
            End If
        Next I
    End Function

    ''' <summary>
    ''' Converts 0–999 into Persian words: 0 gives an empty string and 100 gives "یكصد" directly.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String

        ' این تابع رقمهای سه گانه را به حروف تبدیل می کند
        Dim Number1() As Byte
        ReDim Number1(2)
        Dim I, Count As Long
        Dim Str1 As String = ""
        Count = Len(Trim(Str(Number)))
        If Number = 0 Then
            Return ("")
        End If
        If Number = 100 Then
            Return ("یكصد")
        End If
        ' Shorter numbers get zero leading slots so that Number1 always holds hundreds, tens and
        ' units.
        If Count = 2 Then Number1(0) = 0
        If Count = 1 Then
            Number1(0) = 0 : Number1(1) = 0
        End If
        For I = 1 To Count
            ' Digits are read from the right, so the units digit lands in Number1(2). For 45,
            ' Number1 becomes 0,4,5.
            Number1(2 - I + 1) = CByte(Mid(Trim(Str(Number)), Count - I + 1, 1))

        Next I
        Select Case Number1(0)
            Case 1 : Str1 = "یكصد"
            Case 2 : Str1 = "دویست"
            Case 3 : Str1 = "سیصد"
            Case 4 : Str1 = "چهارصد"
            Case 5 : Str1 = "پانصد"
            Case 6 : Str1 = "ششصد"
            Case 7 : Str1 = "هفتصد"
            Case 8 : Str1 = "هشتصد"
            Case 9 : Str1 = "نهصد"
        End Select
        Select Case Number1(1)
            Case 1
                Select Case Number1(2)
                    Case 0 : Str1 = Str1 & " و ده"
                    Case 1 : Str1 = Str1 & " و یازده"
                    Case 2 : Str1 = Str1 & " و دوازده"
                    Case 3 : Str1 = Str1 & " و سیزده"
                    Case 4 : Str1 = Str1 & " و چهارده"
                    Case 5 : Str1 = Str1 & " و پانزده"
                    Case 6 : Str1 = Str1 & " و شانزده"
                    Case 7 : Str1 = Str1 & " و هفده"
                    Case 8 : Str1 = Str1 & " و هجده"
                    Case 9 : Str1 = Str1 & " و نوزده"
                End Select
            Case 2 : Str1 = Str1 & " و بیست"
            Case 3 : Str1 = Str1 & " و سی"
            Case 4 : Str1 = Str1 & " و چهل"
            Case 5 : Str1 = Str1 & " و پنجاه"
            Case 6 : Str1 = Str1 & " و شصت"
            Case 7 : Str1 = Str1 & " و هفتاد"
            Case 8 : Str1 = Str1 & " و هشتاد"
            Case 9 : Str1 = Str1 & " و نود"
        End Select
        ' The units word is added only when the tens digit is not 1, because 10–19 were already
        ' written as a single word.
        If Number1(1) <> 1 Then
            Select Case Number1(2)
                Case 1 : Str1 = Str1 & " و یك"
                Case 2 : Str1 = Str1 & " و دو"
                Case 3 : Str1 = Str1 & " و سه"
                Case 4 : Str1 = Str1 & " و چهار"
                Case 5 : Str1 = Str1 & " و پنج"
                Case 6 : Str1 = Str1 & " و شش"
                Case 7 : Str1 = Str1 & " و هفت"
                Case 8 : Str1 = Str1 & " و هشت"
                Case 9 : Str1 = Str1 & " و نه"
            End Select
        End If
        ' Numbers with fewer than three digits have no hundreds word, so the leading " و " (3
        ' characters) is cut off. For 45, " و چهل و پنج" becomes "چهل و پنج".
        Str1 = IIf(Count < 3, Mid(Str1, 4, Len(Str1) - 3), Str1)
        Return (Str1)
    End Function

    Private Sub prints()

        ' Amount text of 16 or more characters (commas included) stores an empty amount in words
        ' instead.
        If Len(Trim(t10.Text)) < 16 Then

            Dim mab As String
            If Len(Trim(t10.Text)) > 3 Then
                ' Splits the amount: the last three characters go to Three, and the rest with
                ' "000" appended goes to Adad. For 1234567, Adad(1234000) and Three(567) are
                ' joined with " و ". When the last three digits are zero, that part and its joiner
                ' are left out.
                If Trim(Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3))) = "" Then
                    mab = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " ریال"
                Else
                    mab = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " و " & Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3)) & " ریال"
                End If
            Else
                mab = Three(Trim(Val(t10.Text))) & " ریال"
            End If


            Dim comm As New SqlCommand()
            comm.Connection = Form_voroda.con
            ' Has no WHERE clause, so every row of mab receives the new words.
            comm.CommandText = " update mab set mab=@mab "
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("@mab", mab)
            comm.ExecuteNonQuery()

        Else
            Dim comm As New SqlCommand()
            comm.Connection = Form_voroda.con
            comm.CommandText = " update mab set mab=@mab "
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("@mab", "")
            comm.ExecuteNonQuery()
        End If

        Dim re As New DarkhastKharidS

        ' seting fills the report's four common values with blanks before the request-specific
        ' parameters are set.
        seting(re, "", "", "", "")
        re.SetParameterValue("Darkhatkonande", t4.Text.Trim)
        re.SetParameterValue("Masraf", t6.Text.Trim)

        re.SetParameterValue("TadadAshar", TadadAshar)
        re.SetParameterValue("TadadMablagVahed", TadadMablagVahed)


        ' Limits the report to this request's number and codesalmali.
        re.RecordSelectionFormula = " {Darkhastkharid.salmali}=" & codesalmali & " and {Darkhastkharid.code_g}=" & Val(t1.Text)

        form_gozaresh.CrystalReportViewer1.ReportSource = re
        ' ShowDialog blocks until the viewer closes. Only then is the source detached and the
        ' report closed and disposed, so the form can be reused for the next print.
        form_gozaresh.ShowDialog()
        form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        re.Close()
        re.Dispose()


    End Sub


End Class
