' Registers and un-registers an opening-balance asset form, and prints it with its amount spelled
' out in Persian words. Both registration paths first require TextBox1 to match TextBox22 and
' Form_moro_asnad_a.b_hasab to be True. They then flip the sabt flag for every
' mojode_aval_dore_amval row with the form's code, call sabt1, del_k and db_show, and keep
' TextBox10 in step ("1" registered, "0" not). print writes the spelled amount into table mab
' before a Crystal report filtered by the form's code is shown. Adad and Three together turn the
' digits into words.
Partial Public Class Form_mojode_aval_dore_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's amount: sabt requires it to be non-blank, and print spells it out for the
    ''' report.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton


    ''' <summary>
    ''' Registers the form. It only acts while TextBox10 is 0; on success it marks the rows,
    ''' refreshes the grid and sets TextBox10 to "1".
    ''' </summary>
    Private Sub sabt()

        ' If TextBox1 differs from TextBox22, the error message names namekarbar and nothing is
        ' saved.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab = True Then


            If Val(TextBox10.Text) = 0 Then
                ' TextBox1, TextBox7 and TextBox4 must all be filled in, otherwise the "complete
                ' the data" message is shown instead.
                If (TextBox1.Text <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox4.Text) <> "") Then
                    Dim dt As New DataTable
                    Dim dt1 As New DataTable
                    ' When any sabt_asnad row has ShAmval='1', a row with sh_amval=0 also counts
                    ' as incomplete; otherwise only a missing mablag_k or code_k does.
                    dt1 = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
                    If dt1.Rows.Count > 0 Then
                        ' shartsalmalideh is placed straight before "code=", so it must be empty
                        ' or a condition that ends in a conjunction.
                        dt = objDbfunctions.FunQry(" select * from  mojode_aval_dore_amval  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "and (sh_amval=0 or mablag_k=0 or mablag_k is null or code_k='' or code_k is null) ", ClsFunction.DataType.DataTable)
                    Else
                        dt = objDbfunctions.FunQry(" select * from  mojode_aval_dore_amval  where " & shartsalmalideh & " code=" & Val(TextBox1.Text) & "and ( mablag_k=0 or mablag_k is null or code_k='' or code_k is null) ", ClsFunction.DataType.DataTable)
                    End If
                    ' Incomplete rows lead to a Yes/No warning, complete ones to a plain
                    ' confirmation. Both paths exit unless the user agrees.
                    If dt.Rows.Count > 0 Then
                        If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        Else
                            Exit Sub
                        End If
                    End If

                    Dim obj As New SqlClient.SqlCommand
                    obj.Connection = Form_voroda.con
                    ' Every row with this code (within shartsalmalideh) gets sabt=1 before sabt1
                    ' and del_k run; db_show then reloads the grid from the updated rows.
                    obj.CommandText = " update mojode_aval_dore_amval set sabt=@sabt where  " & shartsalmalideh & "  code=@code  "
                    obj.CommandType = CommandType.Text
                    obj.Parameters.AddWithValue("@sabt", 1)
                    obj.Parameters.AddWithValue("@code", TextBox1.Text)
                    obj.ExecuteNonQuery()
                    sabt1()
                    del_k()
                    Form_filter_MojodiavaldoreAmval.s = ""
                    ToolStripButton3.Enabled = False
                    db_show()
                    ' Setting TextBox10 last makes a second sabt call fall into the "already
                    ' registered" branch.
                    TextBox10.Text = "1"

                Else
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses a registration. It is refused when the form is not registered (TextBox10 below 1)
    ''' or when any of its assets is already used elsewhere.
    ''' </summary>
    Private Sub b_sabt()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab = True Then
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            Dim s As String = ""
            ' With NoeMali = 3, both usage checks below are limited to fiscal years whose code_dy
            ' equals Classfrm.code_dy. Quotes are doubled so the value stays inside the SQL
            ' literal.
            If Fensaro.set_narmafzar.NoeMali = 3 Then
                s = "  and  salmali in(select code from  sal_mali where  code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "')   "
            End If


            Dim dtt As New DataTable
            ' Rows with sh_amval '0' are ignored. Any other asset number of this code and code_a
            ' found in a havale_a row with noe='b' blocks the reversal.
            dtt = objDbfunctions.FunQry(" select * from mojode_aval_dore_amval where " & shartsalmalideh & "   code_a=" & Val(TextBox6.Text) & " and code='" & Val(TextBox1.Text) & "'  and sh_amval<>'0'   and sh_amval in ( select sh_amval from  havale_a where   noe='b' " & s & " )", ClsFunction.DataType.DataTable)
            If dtt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برخی از کالاها در حواله اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            ' The same check runs against forosh_amval; the reversal is blocked if any asset
            ' number appears there.
            dtt = objDbfunctions.FunQry(" select * from mojode_aval_dore_amval where  " & shartsalmalideh & "   code_a=" & Val(TextBox6.Text) & "  and code='" & Val(TextBox1.Text) & "'   and sh_amval<>'0'  and sh_amval in ( select sh_amval from  forosh_amval where 1=1  " & s & "  )", ClsFunction.DataType.DataTable)
            If dtt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برخی از کالاها در فروش اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            If Val(TextBox10.Text) <> 0 And Val(TextBox10.Text) <> -1 Then
                If TextBox1.Text <> "" Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' del_k and db_show run before sabt is reset to 0, and db_show runs again
                        ' after, so the grid shows the unregistered state.
                        del_k()
                        db_show()
                        Dim obj As New SqlClient.SqlCommand
                        obj.Connection = Form_voroda.con
                        obj.CommandText = " update mojode_aval_dore_amval set sabt=@sabt where  " & shartsalmalideh & "  code=@code  "
                        obj.CommandType = CommandType.Text
                        obj.Parameters.AddWithValue("@sabt", 0)
                        obj.Parameters.AddWithValue("@code", TextBox1.Text)
                        obj.ExecuteNonQuery()

                        sabt1()
                        TextBox10.Text = "0"
                        Form_filter_MojodiavaldoreAmval.s = ""
                        ToolStripButton3.Enabled = False

                        db_show()

                    End If

                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Spells a number in Persian words, using trillion, billion, million and thousand groups.
    ''' Numbers longer than 15 characters return a fixed "very large" text, and zero returns the
    ''' word for zero.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        Dim bHastZero As Boolean
        Dim ctr As Byte
        Dim ctgorohe As Byte
        Dim Ad(4) As Double
        Dim AdadDar15Ragham As String

        If Number = 0 Then Adad = "صفر" : Exit Function

        ' The text is left-padded with zeros to 15 characters, i.e. five 3-digit groups at
        ' positions 1, 4, 7, 10 and 13.
        AdadDar15Ragham = Trim(Str(Number))

        Dim adadlen As Byte
        adadlen = Len(AdadDar15Ragham)
        If adadlen > 15 Then Adad = "بسيار بزرگ" : Exit Function
        For ctr = 1 To 15 - adadlen
            AdadDar15Ragham = "0" & AdadDar15Ragham
        Next ctr

        ' Ad(1)..Ad(4) take the groups at positions 1, 4, 7 and 10; the group at 13 (units) is
        ' never read. Example: 1234000 has 7 digits, so Int(7/3+0.99)=3 groups are read:
        ' Ad(4)=234, Ad(3)=1, Ad(2)=0. The result is "one million and two hundred thirty-four
        ' thousand".
        For ctr = 1 To Math.Min(Int(adadlen / 3 + 0.99), 4)
            Ad(4 - ctr + 1) = Val(Mid(AdadDar15Ragham, 3 * (4 - ctr) + 1, 3))
        Next ctr

        bHastZero = False
        Adad = ""
        ' Zero groups are skipped. bHastZero records that a word has already been written, so " و
        ' " (and) is placed only between groups.
        For ctgorohe = 0 To 4
            If Ad(ctgorohe) <> 0 Then
                Select Case ctgorohe
                    Case 1
                        Adad = Adad & Three(Ad(ctgorohe)) & " تريليون"
                        bHastZero = True
                    Case 2
                        Adad = Adad & IIf(bHastZero, " و ", "") & Three(Ad(ctgorohe)) & " ميليارد"
                        bHastZero = True
                    Case 3
                        Adad = Adad & IIf(bHastZero, " و ", "") & Three(Ad(ctgorohe)) & " ميليون"
                        bHastZero = True
                    Case 4
                        Adad = Adad & IIf(bHastZero, " و ", "") & Three(Ad(ctgorohe)) & " هزار"
                        bHastZero = True
                    Case 5
                        Adad = Adad & IIf(bHastZero, " و ", "") & Three(Ad(ctgorohe))
                End Select
            End If
        Next ctgorohe
    End Function
    ''' <summary>
    ''' Spells 0-999 in Persian words. The hundreds, tens and units digits go into HM(0), HM(1) and
    ''' HM(2); zero returns an empty string.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim HM(2) As Byte
        Three = ""
        Dim tool As Long
        tool = Len(Trim(Str(Number)))

        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function


        If tool = 2 Then
            HM(0) = 0
        End If
        If tool = 1 Then
            HM(0) = 0
            HM(1) = 0
        End If

        Dim ctr As Long

        For ctr = 1 To tool

            ' The last digit always lands in HM(2). For a 2-digit number HM(0) stays 0, and for
            ' one digit HM(0) and HM(1) do.
            HM(2 - ctr + 1) = CByte(Mid(Trim(Str(Number)), tool - ctr + 1, 1))

        Next ctr

        Select Case HM(0)
            Case 1 : Three = "يكصد"
            Case 2 : Three = "دويست"
            Case 3 : Three = "سيصد"
            Case 4 : Three = "چهارصد"
            Case 5 : Three = "پانصد"
            Case 6 : Three = "ششصد"
            Case 7 : Three = "هفتصد"
            Case 8 : Three = "هشتصد"
            Case 9 : Three = "نهصد"
        End Select
        Select Case HM(1)

            ' A tens digit of 1 picks one of the words for 10-19 from the units digit. The units
            ' step below is then skipped.
            Case 1
                Select Case HM(2)
                    Case 0 : Three = Three & " و ده"
                    Case 1 : Three = Three & " و يازده"
                    Case 2 : Three = Three & " و دوازده"
                    Case 3 : Three = Three & " و سيزده"
                    Case 4 : Three = Three & " و چهارده"
                    Case 5 : Three = Three & " و پانزده"
                    Case 6 : Three = Three & " و شانزده"
                    Case 7 : Three = Three & " و هفده"
                    Case 8 : Three = Three & " و هجده"
                    Case 9 : Three = Three & " و نوزده"
                End Select
            Case 2 : Three = Three & " و بيست"
            Case 3 : Three = Three & " و سي"
            Case 4 : Three = Three & " و چهل"
            Case 5 : Three = Three & " و پنجاه"
            Case 6 : Three = Three & " و شصت"
            Case 7 : Three = Three & " و هفتاد"
            Case 8 : Three = Three & " و هشتاد"
            Case 9 : Three = Three & " و نود"
        End Select
        If HM(1) <> 1 Then
            Select Case HM(2)
                Case 1 : Three = Three & " و يك"
                Case 2 : Three = Three & " و دو"
                Case 3 : Three = Three & " و سه"
                Case 4 : Three = Three & " و چهار"
                Case 5 : Three = Three & " و پنج"
                Case 6 : Three = Three & " و شش"
                Case 7 : Three = Three & " و هفت"
                Case 8 : Three = Three & " و هشت"
                Case 9 : Three = Three & " و نه"
            End Select
        End If
        ' Every tens and units word starts with " و ". Without a hundreds word that leading " و "
        ' is cut off: 45 gives " و چهل و پنج", and Mid from character 4 leaves "چهل و پنج".
        Three = IIf(tool < 3, Mid(Three, 4, Len(Three) - 3), Three)

    End Function

    ''' <summary>
    ''' Prints the form. It refuses while DataGridView1 is editable, and it rewrites table mab
    ''' before the report reads it.
    ''' </summary>
    Private Sub print()


        If Not DataGridView1.ReadOnly Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim mabtext As String
        ' Amounts of 16 or more characters store an empty text in mab instead of words.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then
                ' The last three digits are spelled by Three and the rest by Adad, with the last
                ' three digits zeroed. Example: "1234567" becomes Adad("1234000") & " و " &
                ' Three("567") & " ریال". If those three digits are zero, the " و " part is left
                ' out.
                If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    mabtext = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"

                Else
                    mabtext = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"

                End If
            Else
                ' Amounts of three digits or fewer are spelled by Three alone.
                mabtext = Three(Trim(Val(TextBox4.Text))) & " ریال"

            End If
            Dim objs As New SqlClient.SqlCommand
            objs.Connection = Form_voroda.con
            ' The update has no WHERE clause, so every row of mab gets the same text.
            objs.CommandText = " update mab set mab=@mab "
            objs.CommandType = CommandType.Text
            objs.Parameters.AddWithValue("@mab", mabtext)
            objs.ExecuteNonQuery()
        Else
            Dim objs As New SqlClient.SqlCommand
            objs.Connection = Form_voroda.con
            objs.CommandText = " update mab set mab=@mab "
            objs.CommandType = CommandType.Text
            objs.Parameters.AddWithValue("@mab", "")
            objs.ExecuteNonQuery()

        End If


        Dim report As New mojode_a_d_amval
        calriro.rep_set.seting(report)

        report.SetParameterValue("TadadAshar", TadadAshar)
        report.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        Dim shart_salmali As String = ""
        Dim dt_salmali As New DataTable
        ' Fiscal years sharing Classfrm.code_dy are joined with "or". For years 3 and 4 the clause
        ' becomes " and ( {mojode_aval_dore_amval.salmali}=3 or {mojode_aval_dore_amval.salmali}=4
        ' )".
        dt_salmali = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt_salmali.Rows.Count > 0 Then
            For i As Integer = 0 To dt_salmali.Rows.Count - 1
                If i = 0 Then
                    shart_salmali = " {mojode_aval_dore_amval.salmali}=" & Val(CStr(dt_salmali.Rows(i).Item(0).ToString)) & "  "
                Else
                    shart_salmali = shart_salmali & " or  {mojode_aval_dore_amval.salmali}=" & Val(CStr(dt_salmali.Rows(i).Item(0).ToString)) & "  "
                End If
            Next
            shart_salmali = " and (" & shart_salmali & " )"
        End If


        ' With TextBox1 empty, no selection formula is set on the report.
        If TextBox1.Text <> "" Then
            report.RecordSelectionFormula = " {mojode_aval_dore_amval.code}=" & Val(TextBox1.Text) & shart_salmali

        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
    End Sub
End Class
