' Pastes the rows of a previously copied accounting document into the document shown on the form,
' and spells out an amount in Persian words. The paste handler reads the source rows selected by
' the shared copy_* values and appends them after the target's highest row number r. It also
' duplicates each row's cost-centre rows, refreshes with db_show, writes a log row and then calls
' sabt1. tabdel_harf turns the amount in TextBox5 into words: Adad spells the thousands and larger
' groups, and Three spells a single group of 0 to 999. Option Compare Text makes string
' comparisons in this file, such as the blank-text checks, ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        ' The paste runs only if the access check for this action passes; otherwise the handler
        ' returns with nothing changed.
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = False Then Exit Sub
        Try
            ' Commits any cell still being edited before the grid's rows are counted below; errors
            ' from ending the edit are ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' A checked CheckBox2 marks the shown document as already registered, so pasting into it
        ' is refused with a message.
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Pasting needs grid rows, a document number, a copied source (copy_code_s of at least 1)
        ' and copy_r not positive. The Or operators evaluate every condition.
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Or copy_code_s < 1 Or copy_r > 0 Then Exit Sub
        Dim dt As New DataTable
        ' The source rows come from the copied document's year and context and are ordered by r,
        ' so the new rows keep the source order.
        dt = objDbfunctions.FunQry("SELECT * FROM  Sanad2Del where code_s='" & copy_code_s & "' and salmali='" & copy_salmali & "' and code_da='" & copy_codeda & "' and code_dy='" & copy_codedy & "'  order by r", ClsFunction.DataType.DataTable)
        ' Highest row number of the target document in the current year and context; Val turns an
        ' empty result into 0.
        Dim maxr As Integer = Val(Trim(objDbfunctions.FunQry("SELECT max (r) FROM  Sanad2Del where code_s='" & Val(TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString))


        ' Both must be positive, so a target document that has no rows yet (maxr 0) receives
        ' nothing.
        If dt.Rows.Count > 0 And maxr > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1

                Dim hesab As New DataTable
                ' Checks whether the source row's account code combination also exists in the
                ' current year and context; the result decides which insert is built.
                hesab = objDbfunctions.FunQry("select code_h from code_hasab where  code_g='" & Val(dt.Rows(i)("code_g").ToString) & "'   and  code_k='" & Val(dt.Rows(i)("code_k").ToString) & "'   and  code_m='" & Val(dt.Rows(i)("code_m").ToString) & "'   and  code_t='" & Val(dt.Rows(i)("code_t").ToString) & "'   and  code_t2='" & Val(dt.Rows(i)("code_t2").ToString) & "'   and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                Dim cm1 As New SqlCommand
                cm1.Connection = ClsFunction.setcon()

                ' If the account exists, the row's account fields are copied as they are.
                ' Otherwise a row with blank account fields but the same description and amounts
                ' is inserted.
                If hesab.Rows.Count > 0 Then

                    cm1.CommandText = "insert into Sanad2Del(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3)"
                    cm1.Parameters.AddWithValue("@salmali", id_salmali)
                    cm1.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
                    ' New rows are numbered after the existing ones: with maxr 5 and three source
                    ' rows, i runs 0 to 2 and gives r 6, 7 and 8.
                    cm1.Parameters.AddWithValue("@r", maxr + i + 1)

                    ' Columns 3 to 12 are read by position, so this depends on the column order
                    ' SELECT * returns for Sanad2Del; reordering the table's columns would shift
                    ' these values.
                    cm1.Parameters.AddWithValue("@code_h", Trim(dt.Rows(i)(3).ToString))
                    cm1.Parameters.AddWithValue("@code_g", Val(dt.Rows(i)(4).ToString))
                    cm1.Parameters.AddWithValue("@code_k", Val(dt.Rows(i)(5).ToString))
                    cm1.Parameters.AddWithValue("@code_m", Val(dt.Rows(i)(6).ToString))
                    cm1.Parameters.AddWithValue("@code_t", Val(dt.Rows(i)(7).ToString))
                    cm1.Parameters.AddWithValue("@code_mh", Val(dt.Rows(i)(8).ToString))
                    cm1.Parameters.AddWithValue("@sharh_articl", Trim(dt.Rows(i)(9).ToString))
                    ' CDec raises an exception for an empty or non-numeric cell, and no Try in
                    ' this method surrounds it.
                    cm1.Parameters.AddWithValue("@mab_bad", CDec(dt.Rows(i)(10).ToString))
                    cm1.Parameters.AddWithValue("@mab_bas", CDec(dt.Rows(i)(11).ToString))
                    cm1.Parameters.AddWithValue("@code_h_m", Trim(dt.Rows(i)(12).ToString))

                    ' shomare and sh_fish are set to 0 rather than copied from the source row.
                    cm1.Parameters.AddWithValue("@shomare", 0)
                    ' The context codes come from the current session, not from the source
                    ' document.
                    cm1.Parameters.AddWithValue("@code_a", code_a)
                    cm1.Parameters.AddWithValue("@code_sh", code_sh)
                    cm1.Parameters.AddWithValue("@code_b", code_b)
                    cm1.Parameters.AddWithValue("@code_da", code_da)
                    cm1.Parameters.AddWithValue("@code_dy", code_dy)
                    cm1.Parameters.AddWithValue("@sh_fish", 0)
                    cm1.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i)("code_t2").ToString))

                    cm1.Parameters.AddWithValue("@code_goroh", Val(dt.Rows(i)("code_goroh").ToString))
                    cm1.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(i)("code_zirgoroh").ToString))
                    cm1.Parameters.AddWithValue("@code_m1", Val(dt.Rows(i)("code_m1").ToString))
                    cm1.Parameters.AddWithValue("@code_m2", Val(dt.Rows(i)("code_m2").ToString))
                    cm1.Parameters.AddWithValue("@code_m3", Val(dt.Rows(i)("code_m3").ToString))
                Else
                    ' Fallback insert: the account codes become empty or zero, while the
                    ' description and both amounts are kept. code_m1 to code_m3 are not written in
                    ' this branch.
                    cm1.CommandText = "insert into Sanad2Del(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh)"

                    cm1.Parameters.AddWithValue("@salmali", id_salmali)
                    cm1.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
                    cm1.Parameters.AddWithValue("@r", maxr + i + 1)
                    cm1.Parameters.AddWithValue("@code_h", "")
                    cm1.Parameters.AddWithValue("@code_g", 0)
                    cm1.Parameters.AddWithValue("@code_k", 0)
                    cm1.Parameters.AddWithValue("@code_m", 0)
                    cm1.Parameters.AddWithValue("@code_t", 0)
                    cm1.Parameters.AddWithValue("@code_mh", 0)
                    cm1.Parameters.AddWithValue("@sharh_articl", Trim(dt.Rows(i)(9).ToString))
                    cm1.Parameters.AddWithValue("@mab_bad", CDec(dt.Rows(i)(10).ToString))
                    cm1.Parameters.AddWithValue("@mab_bas", CDec(dt.Rows(i)(11).ToString))
                    cm1.Parameters.AddWithValue("@code_h_m", "")
                    cm1.Parameters.AddWithValue("@shomare", 0)
                    cm1.Parameters.AddWithValue("@code_a", code_a)
                    cm1.Parameters.AddWithValue("@code_sh", code_sh)
                    cm1.Parameters.AddWithValue("@code_b", code_b)
                    cm1.Parameters.AddWithValue("@code_da", code_da)
                    cm1.Parameters.AddWithValue("@code_dy", code_dy)
                    cm1.Parameters.AddWithValue("@sh_fish", 0)
                    cm1.Parameters.AddWithValue("@code_t2", 0)

                    cm1.Parameters.AddWithValue("@code_goroh", 0)
                    cm1.Parameters.AddWithValue("@code_zirgoroh", 0)
                End If

                Try
                    ' Opens con if it is closed before the insert runs.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    cm1.ExecuteNonQuery()
                Catch ex As Exception
                    ' On a failed insert the error is shown, the grid is refreshed and the paste
                    ' stops. Rows inserted in earlier iterations stay, and this row's cost-centre
                    ' rows are not copied.
                    Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    db_show()
                    Exit Sub
                End Try

                ' Copies the cost-centre rows of source row r to the new row. Document number, new
                ' r, code_da and code_dy are replaced, while the other columns are taken from the
                ' source rows. The source is found by the copy_* year and context values together
                ' with the current code_a, code_sh and code_b.
                objDbfunctions.FunQry("insert into Sanad2Delmarkazhazine  select salmali, '" & Val(TextBox1.Text) & "' as  code_s, '" & maxr + i + 1 & "' as  r, code_a, code_sh, code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, code_goroh, code_zirgoroh, mab,  code_m1, code_m2,  code_m3 from Sanad2Delmarkazhazine  where  code_s='" & copy_code_s & "' and salmali='" & copy_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & copy_codeda & "' and code_dy='" & copy_codedy & "'   and r='" & Val(dt.Rows(i)("r").ToString) & "'    ", ClsFunction.DataType.DataTable)

            Next

            ' Refreshes the display once, after all rows have been inserted.
            db_show()


            ' Logs the paste in g_karbaran with user, document number and date, the current day,
            ' the time text from the main form's toolbar and the year and context. Single quotes
            ' in the text values are doubled so they stay inside the SQL literals.
            objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(code) & " , '" & Replace(Trim(name_karbar), "'", "''") & "' , 'سند' , " & Val(TextBox1.Text) & " , '" & Replace(Trim(TextBox2.Text), "'", "''") & "' , 'ویرایش' , '" & date_roze & "' , '" & Replace(Trim(Form_Main_mali_a1.ToolStripTextBox2.Text), "'", "''") & "','جایگذاری سند'," & id_salmali & ", '" & code_a & "', '" & code_sh & "', '" & code_b & "', '" & code_da & "', '" & code_dy & "'  ) ")
            sabt1()

        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_tarif_hasab.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opening this dialog follows the Enabled state of the matching menu item on the main
        ' form.
        If Form_Main_mali_a1.تعریفمراکزهزینهToolStripMenuItem.Enabled = False Then Exit Sub
        ' The current year is passed to the dialog before it is shown modally.
        Form_tarif_hasab_Vabaste.sal = Val(id_salmali)
        Form_tarif_hasab_Vabaste.ShowDialog()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Spells only the thousands-and-above part of Number. The last three digits are never read,
    ''' which is why tabdel_harf passes a value ending in 000 and spells the last group with Three.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String
        '=======================================================================================
        'This function has 1 Input - INTEGER. [0 - 999999999999999]
        'It give responsible output as many integer
        'This function declare on FARSI
        '========================================================================================
        '-----------------------------------------------------------------------------------------------------
        If Number = 0 Then Adad = "صفر" : Exit Function
        '-----------------------------------------------------------------------------------------------------

        Dim TenPowNum(4) As Double     ' FIVE Position
        Dim FixString As String        ' make all element to 15 Length and fill empty from ZERO.
        Dim LenthAll As Byte           ' Data INput Len for Example 9999 have 4 lenth.
        Dim HasSonThousand As Boolean  ' Help for put VAV
        Dim TempString As String       ' Help for saving data
        Dim index As Byte              ' My private  for loop !

        ' Str puts a leading space before a non-negative number, and Trim removes it, so LenthAll
        ' is the digit count.
        FixString = Trim(Str(Number))
        LenthAll = Len(FixString)
        '-----------------------------------------------------------------------------------------------------
        If LenthAll > 15 Then Adad = "بسیار بزرگ" : Exit Function  ' <---               Return
        '-----------------------------------------------------------------------------------------------------
        For index = 1 To 15 - LenthAll
            ' Left-pads to 15 characters so the groups sit at fixed positions: characters 1-3 are
            ' trillions, 4-6 billions, 7-9 millions, 10-12 thousands and 13-15 units.
            FixString = "0" & FixString
        Next

        Try
            ' Int(LenthAll / 3 + 0.99) rounds the group count up, e.g. 7 digits gives 3. Index 1
            ' puts characters 10-12 into TenPowNum(4), and index 4 puts characters 1-3 into
            ' TenPowNum(1). Index 5 would call Mid with start -2, which throws and is swallowed,
            ' so TenPowNum(0) stays 0.
            For index = 1 To Int(LenthAll / 3 + 0.99)
                TenPowNum(4 - index + 1) = Val(Mid(FixString, 3 * (4 - index) + 1, 3))
            Next
        Catch ex As Exception
        End Try
        ' index is reused as the group counter for the loop below.
        TempString = "" : HasSonThousand = False : index = 0
        '=================================================================================
        Do While index <= 4
            ' Zero groups add nothing, so 1000234000 gives only the billion and thousand parts.
            If TenPowNum(index) <> 0 Then
                '-------------------------------------------------------------------------------
                Select Case index - 1
                    Case 0 : TempString = TempString & Three(TenPowNum(index)) & " تریلیون" : HasSonThousand = True
                    ' HasSonThousand adds the joiner only after an earlier group was written. For
                    ' 1234000 the groups are 1 million and 234 thousand, joined as one million and
                    ' two hundred thirty-four thousand.
                    Case 1 : TempString = TempString & IIf(HasSonThousand, " و ", "") & Three(TenPowNum(index)) & " میلیارد" : HasSonThousand = True
                    Case 2 : TempString = TempString & IIf(HasSonThousand, " و ", "") & Three(TenPowNum(index)) & " میلیون" : HasSonThousand = True
                    Case 3 : TempString = TempString & IIf(HasSonThousand, " و ", "") & Three(TenPowNum(index)) & " هزار" : HasSonThousand = True
                    Case 4 : TempString = TempString & IIf(HasSonThousand, " و ", "") & Three(TenPowNum(index))
                End Select
            End If
            '-------------------------------------------------------------------------------
            index = index + 1
        Loop

        ' A Number from 1 to 999 gives an empty string here, because its only group is never read.
        Adad = TempString
    End Function

    ''' <summary>
    ''' Spells a value from 0 to 999. A value with more than three digits would index THREE_POW10
    ''' below 0.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String
        '------------------------------------------------------------------------------------------
        Dim THREE_POW10(2) As Byte
        Dim Temp_Lenth As Long = Len(Trim(Str(Number)))
        Dim Temp_Index As Long
        Dim ReturnString As String = ""
        '-----------------------------------------------------------------------------------------
        If Number = 0 Then Three = "" : Exit Function : '<---                   Return
        If Number = 100 Then Three = "یكصد" : Exit Function : '<---            Return
        '----------------------------------------------------------------------------------------
        If Temp_Lenth = 2 Then THREE_POW10(0) = 0
        If Temp_Lenth = 1 Then THREE_POW10(0) = 0 : THREE_POW10(1) = 0
        '-------------------------------------------------------------------------------------
        For Temp_Index = 1 To Temp_Lenth
            ' Digits are stored from the right: units into slot 2, tens into slot 1 and hundreds
            ' into slot 0. Unused leading slots stay 0.
            THREE_POW10(2 - Temp_Index + 1) = Mid(Trim(Str(Number)), Temp_Lenth - Temp_Index + 1, 1)
        Next
        '-------------------------------------------------------------------------------------
        Select Case THREE_POW10(0)
            Case 1 : ReturnString = "یكصد"
            Case 2 : ReturnString = "دویست"
            Case 3 : ReturnString = "سیصد"
            Case 4 : ReturnString = "چهارصد"
            Case 5 : ReturnString = "پانصد"
            Case 6 : ReturnString = "ششصد"
            Case 7 : ReturnString = "هفتصد"
            Case 8 : ReturnString = "هشتصد"
            Case 9 : ReturnString = "نهصد"
        End Select
        '---------------------------SepperateLineCod------------------------------------------------
        Select Case THREE_POW10(1)
            ' A tens digit of 1 picks a teen word from the units digit, so the units step below is
            ' skipped for it.
            Case 1 ' Sharte / Dahgan dah / bist has filtered
                Select Case THREE_POW10(2)
                    Case 0 : ReturnString = ReturnString & " و ده"
                    Case 1 : ReturnString = ReturnString & " و یازده"
                    Case 2 : ReturnString = ReturnString & " و دوازده"
                    Case 3 : ReturnString = ReturnString & " و سیزده"
                    Case 4 : ReturnString = ReturnString & " و چهارده"
                    Case 5 : ReturnString = ReturnString & " و پانزده"
                    Case 6 : ReturnString = ReturnString & " و شانزده"
                    Case 7 : ReturnString = ReturnString & " و هفده"
                    Case 8 : ReturnString = ReturnString & " و هجده"
                    Case 9 : ReturnString = ReturnString & " و نوزده"
                End Select
            Case 2 : ReturnString = ReturnString & " و بیست"
            Case 3 : ReturnString = ReturnString & " و سی"
            Case 4 : ReturnString = ReturnString & " و چهل"
            Case 5 : ReturnString = ReturnString & " و پنجاه"
            Case 6 : ReturnString = ReturnString & " و شصت"
            Case 7 : ReturnString = ReturnString & " و هفتاد"
            Case 8 : ReturnString = ReturnString & " و هشتاد"
            Case 9 : ReturnString = ReturnString & " و نود"
        End Select
        '-------------------------------------------------------------------------------------
        If THREE_POW10(1) <> 1 Then
            Select Case THREE_POW10(2)
                Case 1 : ReturnString = ReturnString & " و یك"
                Case 2 : ReturnString = ReturnString & " و دو"
                Case 3 : ReturnString = ReturnString & " و سه"
                Case 4 : ReturnString = ReturnString & " و چهار"
                Case 5 : ReturnString = ReturnString & " و پنج"
                Case 6 : ReturnString = ReturnString & " و شش"
                Case 7 : ReturnString = ReturnString & " و هفت"
                Case 8 : ReturnString = ReturnString & " و هشت"
                Case 9 : ReturnString = ReturnString & " و نه"
            End Select
        End If
        '   For Length of String REMOVE VAV
        ReturnString = IIf(Temp_Lenth < 3, Mid(ReturnString, 4, Len(ReturnString) - 3), ReturnString)
        '-------------------------End Line----------------------------------------------------
        Three = ReturnString
    End Function

    ''' <summary>
    ''' Builds the amount in TextBox5 as Persian words followed by the word for rial.
    ''' </summary>
    Public Function tabdel_harf() As String
        Dim MabHorofi As String = ""
        If Len(Trim(TextBox5.Text)) > 3 Then
            ' The last three characters of the amount are tested; Three returns an empty string
            ' when they are 000.
            If Trim(Three(Mid(Trim(TextBox5.Text), CInt(Len(Trim(TextBox5.Text))) - 2, 3))) = "" Then
                ' The leading digits with 000 appended go to Adad. For 1000 this gives one
                ' thousand rial with no joiner.
                MabHorofi = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " " & "ریال"
            Else
                ' For 1234567, Adad(1234000) spells one million and two hundred thirty-four
                ' thousand, and Three(567) is appended after a joiner.
                MabHorofi = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) & " ریال"
            End If
        Else
            ' Amounts of up to three characters go straight to Three; Val makes non-numeric text
            ' 0, and 0 yields only the rial word.
            MabHorofi = Three(Trim(Val(TextBox5.Text))) & " ریال"
        End If
        tabdel_harf = MabHorofi
    End Function

End Class
