' Builds tax-reporting text files for one organisational unit (the code_a, code_sh, code_b,
' code_da and code_dy held in set_data) and one period: the value bound to @sal from t1.Text and
' the month number c1.SelectedIndex + 1. The staging table p_M_Mohasebe_HogogShowKoliFuShow is
' rebuilt first, and almost every later total is summed from it. The method then writes three
' files: a one-line WK summary, one WH line per listed person, and, when CheckBox4 is checked, one
' WP line per person. When ChAll is checked, each failed check adds nameDeh to the form field
' tahiyeNamedy and returns instead of showing a message. This lets a caller run the method for
' several units in turn and report the failures afterwards.
Imports System.IO
Imports calriro
Imports System.Text

Partial Public Class G_Frm_M_ListMaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nameDeh is used in two places: as the folder name under buffer\Darayi when NoeMali is 3 and
    ''' Combobox_fensaro1 is not at index 0, and as the text added to tahiyeNamedy on any failure in
    ''' ChAll mode. set_data, t1 and c1 must already hold the unit and period, because every query
    ''' below reads them directly. The month number used is c1.SelectedIndex + 1 in every query
    ''' except the NoeMali 3 tax lookup inside the WH loop.
    ''' </summary>
    Public Sub disketdeh(ByVal nameDeh As String)
        ' The staging table is emptied before it is filled, so each call starts from only this
        ' unit's rows for this period. Without the delete, a second run would insert the same rows
        ' again and every sum(magdar) below would double.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow ", ClsFunction.DataType.DataTable)


        ' Fills the staging table from the table-valued function p_M_Mohasebe_HogogShowKoliFu and
        ' keeps only this unit's rows. The function gets code_da, code_dy, 0, Val(t1.Text) and the
        ' month number. Val returns 0 for text that does not start with a number, so an empty t1
        ' asks the function for period 0.
        objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                   " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy" & _
               " from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val((c1.SelectedIndex + 1)) & " ) " & _
               "where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Dim dtlist As New DataTable
        Dim sqllist As String = ""

        ' The person list has two parts. This first part takes each code_p, with its olaviat, that
        ' has a mablag_maliat row in the staging table for the period with magdar above '-1'. It
        ' leaves out anyone whose p_ep_bime_darmani row has one of the two given vaziat_bime_shode
        ' values and a tarikh_ejra on or before the text @sal + '/' + month + '/01'. That date
        ' test compares strings, so it depends on both sides having the same zero-padded form.
        sqllist = "select DISTINCT code_p,olaviat from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
              "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
              " and magdar>'-1'  " & _
              "    and noe_amalkar='mablag_maliat' " & _
              " and code_p not in(select code_p from p_ep_bime_darmani where  tarikh_ejra<=@sal + '/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah((c1.SelectedIndex + 1)).ToString & "/01'  and " & _
              " ( vaziat_bime_shode =N'بازنشسته' or vaziat_bime_shode =N'وظیفه بگیر') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  "

        ' The UNION adds people who appear only in p_M_Mohasebe_Eydi with Maliayat above zero,
        ' under a header for this period, with olaviat forced to 0. The NOT IN repeats the whole
        ' first query so that nobody already listed is added twice. UNION also removes duplicate
        ' (code_p, olaviat) pairs.
        sqllist = sqllist & "union  select DISTINCT code_p,0 as olaviat from     p_M_Mohasebe_Eydi where  Maliayat>0 and Id in (select Id from p_M_Mohasebe_EydiSarbarg   " & _
    " where    sal_jari=@sal and  mah_jari=" & (c1.SelectedIndex + 1).ToString & ") and code_p not in(select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                     "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
                     " and magdar>'-1'  " & _
                     "    and noe_amalkar='mablag_maliat' " & _
                     " and code_p not in(select code_p from p_ep_bime_darmani where  tarikh_ejra<=@sal + '/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah((c1.SelectedIndex + 1)).ToString & "/01'  and " & _
                     " ( vaziat_bime_shode =N'بازنشسته' or vaziat_bime_shode =N'وظیفه بگیر') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ))    "

        ' Only the year is passed as the @sal parameter; the month and unit codes are spliced into
        ' the SQL text. Each later loop uses column 0 (code_p) of dtlist, in the order the server
        ' returns the rows.
        dtlist = objDbfunctions.FunQry_param(sqllist, "@sal", t1.Text.Trim)


        Dim tblmaliat As New DataTable

        ' Reads the stored tax payment record for the unit and period. Only row 0 is read later,
        ' for the amounts, dates, cheque and bank fields of the WK line.
        tblmaliat = objDbfunctions.FunQry_param("select * from P_SanadPardakhtMaliyat " & _
            " where  Sal=@sal and mah='" & (c1.SelectedIndex + 1).ToString & "' " & _
             "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", "@sal", t1.Text.Trim)

        ' With no payment record, the flow branches. In ChAll mode with CheckBox1 unchecked, the
        ' unit is recorded and skipped. In ChAll mode with CheckBox1 checked, the method goes on
        ' only if the staging table has rows. Outside ChAll mode with CheckBox1 unchecked, a
        ' message is shown and the method returns. So an empty tblmaliat gets past this block only
        ' when CheckBox1 is checked.
        If tblmaliat.Rows.Count < 1 Then
            If ChAll.Checked = True Then
                If CheckBox1.Checked = False Then
                    ' tahiyeNamedy keeps a running list joined with " ، ". Starting from "",
                    ' adding A gives "A", and adding B after that gives "A ، B". This same pattern
                    ' is repeated at every failure point below.
                    If tahiyeNamedy = "" Then
                        tahiyeNamedy = nameDeh
                    Else
                        tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                    End If
                End If
                If CheckBox1.Checked = False Then
                    Exit Sub
                End If
                ' With CheckBox1 checked and no payment record, the export can still go ahead on
                ' computed totals, but only if the staging table has any row for the period.
                If CheckBox1.Checked = True Then
                    Dim tblhogogmohasebemah As New DataTable
                    tblhogogmohasebemah = objDbfunctions.FunQry_param(" select magdar from p_M_Mohasebe_HogogShowKoliFuShow  where  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "' " & _
                         "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", "@sal", t1.Text.Trim)
                    If tblhogogmohasebemah.Rows.Count < 1 Then
                        If tahiyeNamedy = "" Then
                            tahiyeNamedy = nameDeh
                        Else
                            tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                        End If
                        Exit Sub
                    End If
                End If
            End If
            ' Reached only when ChAll is unchecked. In ChAll mode with CheckBox1 unchecked, the
            ' method has already returned above.
            If CheckBox1.Checked = False Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت نشده است", "خطا ", _
                       Windows.Forms.MessageBoxButtons.OK, _
                       Windows.Forms.MessageBoxIcon.Error, _
                       Windows.Forms.MessageBoxDefaultButton.Button1, _
                       Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        End If
        ' With CheckBox1 checked, any stored payment record is thrown away. From here on, each
        ' "Rows.Count > 0" test sends the WK fields to their computed fall-back values instead of
        ' the stored ones.
        If CheckBox1.Checked = True Then tblmaliat.Rows.Clear()

        ' MabMabnaMaliyat is the computed tax total used in place of the stored record. It stays 0
        ' when a stored record is kept.
        Dim MabMabnaMaliyat As Double = 0
        If tblmaliat.Rows.Count < 1 Then
            ' This is a fresh table with no rows, so if the query below is not run, the total
            ' further down falls back to the Eydi tax alone.
            Dim tblMaliyat As New DataTable
            If CheckBox1.Checked = False Then
                tblMaliyat = objDbfunctions.FunQry_param(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow  where  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "' " & _
                         "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') ", "@sal", t1.Text.Trim)
            End If
            Dim tblmaliatEydi As New DataTable
            ' A sum() query returns one row even when nothing matches, with a NULL value.
            ' NULL.ToString gives "", and Val("") is 0, so no matches yields 0 rather than an
            ' error. Only Eydi headers with sabt = '1' for this period count.
            tblmaliatEydi = objDbfunctions.FunQry_param("select sum(Maliayat) from p_M_Mohasebe_Eydi " & _
                                " where Id In (select Id from p_M_Mohasebe_EydiSarbarg where sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1) & "' and sabt ='1')", "@sal", t1.Text.Trim)
            Dim MabMaliayatEydi As Double = 0
            ' Checking CheckBx1 leaves the Eydi tax out of the computed total.
            If tblmaliatEydi.Rows.Count > 0 And CheckBx1.Checked = False Then
                MabMaliayatEydi = Val(tblmaliatEydi.Rows(0).Item(0).ToString)
            End If
            If tblMaliyat.Rows.Count > 0 Then
                ' Example: a tax-item sum of 4,200,000 and Eydi tax of 300,000 give
                ' MabMabnaMaliyat = 4,500,000.
                MabMabnaMaliyat = Val(tblMaliyat.Rows(0).Item(0).ToString) + MabMaliayatEydi
            Else
                MabMabnaMaliyat = MabMaliayatEydi
            End If
        End If
        Dim tedad As Integer = 0


        ' nameduplicate gathers the code_p of people whose master record is incomplete. Any entry
        ' blocks the whole export.
        Dim nameduplicate As String = ""
        Dim nameduplicate2 As String = ""
        ' PathDisketDarayi stays "" unless NoeMali is 3, so the default output folder is then
        ' buffer\Darayi itself.
        Dim PathDisketDarayi As String = ""
        If set_narmafzar.NoeMali = 3 Then
            ' Index 0 of Combobox_fensaro1 names the sub-folder after code_dy. Any other index
            ' uses nameDeh, or name_dy when nameDeh is empty.
            If Combobox_fensaro1.SelectedIndex = 0 Then
                PathDisketDarayi = "\" & set_data.code_dy
            Else
                If nameDeh = "" Then
                    PathDisketDarayi = "\" & name_dy
                Else
                    PathDisketDarayi = "\" & nameDeh
                End If

            End If
            Try
                ' CreateDirectory does nothing if the folder already exists. Any other failure is
                ' ignored here, and the folder dialog below still starts from this path.
                Directory.CreateDirectory(set_data.buffer & "\Darayi" & PathDisketDarayi)
            Catch ex As Exception

            End Try

        End If
        ' For each listed person, this checks whether p_etlate_persnel has an empty name_p or
        ' family_p, or code_mali '0'. Each person found adds their code to nameduplicate.
        For tedad = 0 To dtlist.Rows.Count - 1
            Dim tbletlatvpardakht As New DataTable
            tbletlatvpardakht = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                       "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
                       " and (name_p='' or family_p='' or   code_mali='0' ) ", ClsFunction.DataType.DataTable)
            If tbletlatvpardakht.Rows.Count > 0 Then
                If nameduplicate = "" Then
                    nameduplicate = Trim(tbletlatvpardakht.Rows(0).Item(0).ToString)
                Else
                    nameduplicate = nameduplicate & " ، " & Trim(tbletlatvpardakht.Rows(0).Item(0).ToString)
                End If
            End If
        Next

        ' A single incomplete person stops the export for the whole unit. In ChAll mode the unit
        ' is recorded; otherwise the message lists every code gathered, and nothing is written.
        If Not nameduplicate = "" Then
            If ChAll.Checked = True Then
                If tahiyeNamedy = "" Then
                    tahiyeNamedy = nameDeh
                Else
                    tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                End If
            Else
                Pmsgbox.ShowMessage(1, "برای پرسنل " & nameduplicate & "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", _
                      Windows.Forms.MessageBoxButtons.OK, _
                      Windows.Forms.MessageBoxIcon.Error, _
                      Windows.Forms.MessageBoxDefaultButton.Button1, _
                      Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            Dim tblEtelaatMaliat As New DataTable
            ' Looks up the unit's p_etelaate_maliat row with the highest code_etelaat. The code
            ' below checks only that such a row exists.
            tblEtelaatMaliat = objDbfunctions.FunQry("SELECT * FROM p_etelaate_maliat where " & _
                                                                  " code_etelaat in ( select max(code_etelaat) from p_etelaate_maliat where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) and " & _
                                                                  " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


            If tblEtelaatMaliat.Rows.Count < 1 Then
                If ChAll.Checked = True Then
                    If tahiyeNamedy = "" Then
                        tahiyeNamedy = nameDeh
                    Else
                        tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "اطلاعات مالیات ثبت نشده است", "خطا ", _
                           Windows.Forms.MessageBoxButtons.OK, _
                           Windows.Forms.MessageBoxIcon.Error, _
                           Windows.Forms.MessageBoxDefaultButton.Button1, _
                           Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else

                ' The dialog opens at buffer\Darayi plus the optional sub-folder. It is shown only
                ' outside ChAll mode, and Cancel ends the method. In ChAll mode SelectedPath keeps
                ' the preset path, so batch runs never prompt.
                Dim dlg As New FolderBrowserDialog
                dlg.SelectedPath = set_data.buffer & "\Darayi" & PathDisketDarayi
                If ChAll.Checked = False Then
                    If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Else
                        Exit Sub
                    End If
                Else

                End If
                Try
                    ' Every output file goes into a sub-folder named from t1.Text.Trim followed by
                    ' the month text from ClsFunction.set_mah.
                    Directory.CreateDirectory(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString)
                Catch ex As Exception

                End Try

                Try
                    File.Delete(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Try
                    ' VB's Kill accepts wildcards and raises an error when no file matches, so
                    ' that error is ignored. Emptying the folder matters because the WK, WH and WP
                    ' writers below run only when their file is absent. A file left from an
                    ' earlier run would otherwise stay unchanged.
                    Kill(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\*.*")
                Catch ex As Exception

                End Try

                ' The WK line is comma-separated in this order: year, month, tax amount, MabBad,
                ' date, payment method, cheque number, cheque date, bank code, branch, account,
                ' total, an empty field and 0. Fields with no value stay empty or take 0, so that
                ' every line has the same layout.
                Dim TextKol As String = ""
                TextKol = t1.Text & "," & (c1.SelectedIndex + 1).ToString

                ' Since CheckBox1 checked has already cleared tblmaliat, this test in practice
                ' means a stored record exists. Otherwise the computed MabMabnaMaliyat is written.
                If tblmaliat.Rows.Count > 0 And CheckBox1.Checked = False Then
                    TextKol = TextKol & "," & Val(tblmaliat.Rows(0)("MabMaliyat").ToString).ToString

                Else
                    TextKol = TextKol & "," & Val(MabMabnaMaliyat.ToString).ToString
                End If
                Dim tblmount As New DataTable
                tblmount = objDbfunctions.FunQry_param("select sum(MabBad) from P_SanadPardakhtMaliyat " & _
                                    " where  ((Sal=@sal and mah<'" & (c1.SelectedIndex + 1).ToString & "' )or Sal<@sal)" & _
                                    "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", "@sal", t1.Text.Trim)
                If tblmaliat.Rows.Count > 0 And CheckBox1.Checked = False Then
                    TextKol = TextKol & "," & Val(tblmaliat.Rows(0)("MabBad").ToString).ToString
                Else
                    TextKol = TextKol & ",0"
                End If
                ' Slashes are removed from the record's Date, or from set_data.date_roze when
                ' there is no record, so "12/34/56" becomes "123456".
                If tblmaliat.Rows.Count > 0 Then
                    TextKol = TextKol & "," & Trim(tblmaliat.Rows(0)("Date").ToString).ToString.Replace("/", "")
                Else
                    TextKol = TextKol & "," & Trim(set_data.date_roze).ToString.Replace("/", "")
                End If
                ' This appends a comma and a space, so the payment-method field starts with a
                ' space.
                TextKol = TextKol & ", "
                If tblmaliat.Rows.Count > 0 And CheckBox1.Checked = False Then

                    ' The stored Nahvepardakht is shifted up by one, so 0 becomes "1" and 4
                    ' becomes "5". The computed path writes 8.
                    TextKol = TextKol & (Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) + 1).ToString
                Else
                    TextKol = TextKol & 8.ToString
                End If
                If tblmaliat.Rows.Count > 0 Then
                    ' The cheque number is written only for Nahvepardakht 0 or 4 with a positive
                    ' ShomarChek. Any other case leaves an empty field, which keeps the field
                    ' positions fixed.
                    If Val(tblmaliat.Rows(0)("ShomarChek").ToString).ToString > 0 And (Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 0 Or Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 4) Then
                        TextKol = TextKol & "," & tblmaliat.Rows(0)("ShomarChek").ToString
                    Else
                        TextKol = TextKol & ","
                    End If
                Else
                    TextKol = TextKol & ","
                End If
                If tblmaliat.Rows.Count > 0 Then
                    ' The cheque date loses both "/" and "\" and is written only for Nahvepardakht
                    ' 0 or 4.
                    If Not Trim(tblmaliat.Rows(0)("DateChek").ToString).ToString = "" And (Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 0 Or Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 4) Then
                        TextKol = TextKol & "," & Trim(tblmaliat.Rows(0)("DateChek").ToString).ToString.Replace("/", "").Replace("\", "")
                    Else
                        TextKol = TextKol & ","
                    End If
                Else
                    TextKol = TextKol & ","
                End If

                ' BankVojod records whether any bank text matched, so that 0 can be written when
                ' none did.
                Dim BankVojod As Integer = 0
                If tblmaliat.Rows.Count > 0 Then
                    ' Each test looks for a fixed substring in the trimmed Bank text and appends
                    ' its code from 1 to 28. The tests do not stop after a match, so a Bank value
                    ' containing more than one listed substring appends more than one field.
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "انصار") > 0 Then
                        TextKol = TextKol & "," & 1
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "توسعه تعاون") > 0 Then
                        TextKol = TextKol & "," & 2
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "مرکزی") > 0 Then
                        TextKol = TextKol & "," & 3
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "شهر") > 0 Then
                        TextKol = TextKol & "," & 4
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "دی") > 0 Then
                        TextKol = TextKol & "," & 5
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "توسعه صادرات") > 0 Then
                        TextKol = TextKol & "," & 6
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "اقتصاد") > 0 Then
                        TextKol = TextKol & "," & 7
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "مهر") > 0 Then
                        TextKol = TextKol & "," & 8
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "حکمت") > 0 Then
                        TextKol = TextKol & "," & 9
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "صنعت") > 0 Then
                        TextKol = TextKol & "," & 10
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "کار") > 0 Then
                        TextKol = TextKol & "," & 11
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "کشاورزی") > 0 Then
                        TextKol = TextKol & "," & 12
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "مسکن") > 0 Then
                        TextKol = TextKol & "," & 13
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "ملت") > 0 Then
                        TextKol = TextKol & "," & 14
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "ملی") > 0 Then
                        TextKol = TextKol & "," & 15
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "پارسیان") > 0 Then
                        TextKol = TextKol & "," & 16
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "پاسارگاد") > 0 Then
                        TextKol = TextKol & "," & 17
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "پست") > 0 Then
                        TextKol = TextKol & "," & 18
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "رفاه") > 0 Then
                        TextKol = TextKol & "," & 19
                        BankVojod = 1
                    End If
                    ' Code 20 is excluded when the text also contains the phrase that matched code
                    ' 6, so those two codes are not both appended for the same bank name.
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "صادرات") > 0 AndAlso InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "توسعه صادرات") = 0 Then
                        TextKol = TextKol & "," & 20
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "سامان") > 0 Then
                        TextKol = TextKol & "," & 21
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "سرمایه") > 0 Then
                        TextKol = TextKol & "," & 22
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "سپه") > 0 Then
                        TextKol = TextKol & "," & 23
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "سینا") > 0 Then
                        TextKol = TextKol & "," & 24
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "تات") > 0 Then
                        TextKol = TextKol & "," & 25
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "تجارت") > 0 Then
                        TextKol = TextKol & "," & 26
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "گردشگری") > 0 Then
                        TextKol = TextKol & "," & 27
                        BankVojod = 1
                    End If
                    If InStr(Trim(tblmaliat.Rows(0)("Bank").ToString).Trim, "رسالت") > 0 Then
                        TextKol = TextKol & "," & 28
                        BankVojod = 1
                    End If
                End If
                ' Without a stored record, or with a Bank text that matches nothing, the bank
                ' field is 0.
                If BankVojod = 0 Then
                    TextKol = TextKol & "," & 0
                End If
                If tblmaliat.Rows.Count > 0 Then
                    ' The branch name is written only for Nahvepardakht 0 or 4, otherwise an empty
                    ' field.
                    If Not Trim(tblmaliat.Rows(0)("NameShobe").ToString).ToString = "" And (Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 0 Or Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 4) Then
                        TextKol = TextKol & "," & Trim(tblmaliat.Rows(0)("NameShobe").ToString).ToString
                    Else
                        TextKol = TextKol & ","
                    End If
                Else
                    TextKol = TextKol & ","
                End If
                If tblmaliat.Rows.Count > 0 Then
                    ' Unlike the branch field, a missing account number is written as 0, not as an
                    ' empty field.
                    If Not Trim(tblmaliat.Rows(0)("ShomareHesab").ToString).ToString = "" And (Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 0 Or Val(tblmaliat.Rows(0)("Nahvepardakht").ToString) = 4) Then
                        TextKol = TextKol & "," & Trim(tblmaliat.Rows(0)("ShomareHesab").ToString).ToString
                    Else
                        TextKol = TextKol & ",0"
                    End If
                Else
                    TextKol = TextKol & ",0"
                End If

                If tblmaliat.Rows.Count > 0 Then
                    ' The total is the sum of MabMaliyat, Mab197, MabBad and Mab199. Example:
                    ' 4,000,000 + 100,000 + 0 + 50,000 gives 4,150,000. Without a record, the
                    ' computed tax total is written.
                    TextKol = TextKol & "," & Val(tblmaliat.Rows(0)("MabMaliyat").ToString) + Val(tblmaliat.Rows(0)("Mab197").ToString) + Val(tblmaliat.Rows(0)("MabBad").ToString) + Val(tblmaliat.Rows(0)("Mab199").ToString)
                Else
                    TextKol = TextKol & "," & MabMabnaMaliyat.ToString
                End If

                ' These two lines append an empty field and a trailing 0 to finish the WK layout.
                TextKol = TextKol & ","
                TextKol = TextKol & "," & 0
                ' The folder was emptied above, so this test normally passes. It stops an existing
                ' WK file from gaining a second line.
                If Not File.Exists(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WK" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT") Then

                    Dim SWK As StreamWriter


                    ' The writer appends in UTF-16 (Encoding.Unicode), which puts a byte-order
                    ' mark at the start of a new file.
                    SWK = New StreamWriter(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WK" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT", True, System.Text.Encoding.Unicode)

                    SWK.WriteLine(TextKol)
                    SWK.Flush()
                    SWK.Close()
                End If

                Dim tblOther As New DataTable

                ' TextKol is reset, but the WH lines are built in codem.
                TextKol = ""
                ' The WH file gets one comma-separated line per dtlist row, written in dtlist
                ' order.
                If Not File.Exists(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WH" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT") Then
                    Dim SWH As StreamWriter
                    SWH = New StreamWriter(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WH" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT", True, System.Text.Encoding.Unicode)
                    ' Shomaresaneh is declared outside the loop. Once one person's previous-month
                    ' tax is negative, it stays 1 for every later person in this call.
                    Dim Shomaresaneh As Integer = 0
                    Dim codem As String = ""
                    For tedad = 0 To dtlist.Rows.Count - 1
                        Dim tbletlatvpardakht As DataTable

                        tbletlatvpardakht = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "' " & _
                             "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        ' The line starts with the person's code_mali from p_etlate_persnel_show,
                        ' followed by a constant 1.
                        codem = Trim(tbletlatvpardakht.Rows(0)("code_mali").ToString)

                        codem = codem & "," & 1
                        Dim tbletlatvpardakhtsal As DataTable
                        ' Counts this person's sum_daryafti rows in p_M_Mohasebe_Hogog for the
                        ' year, up to and including this month. This is the number of months paid
                        ' so far this year.
                        tbletlatvpardakhtsal = objDbfunctions.FunQry_param("select count (sal_jari) from       p_M_Mohasebe_Hogog    where noe_amalkar='sum_daryafti' and sal_jari=@sal and mah_jari<='" & (c1.SelectedIndex + 1).ToString & "' and code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", "@sal", t1.Text.Trim)

                        codem = codem & "," & Trim(tbletlatvpardakhtsal.Rows(0).Item(0).ToString)

                        Dim tblPayanKar As DataTable

                        ' Writes 1 if an end-of-service order exists with date_ejra on or after
                        ' the first day of this month, and 0 otherwise. The date test compares
                        ' strings.
                        tblPayanKar = objDbfunctions.FunQry_param("select code_p from p_Ev_Ahkam_Moshakhasat where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and   code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and " & ClsFunction.toPersianSQL(" name_hokm=N'حکم پایان خدمت' ") & _
                         "  and date_ejra>=@sal + '/" & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "/01' ", "@sal", t1.Text.Trim)


                        If tblPayanKar.Rows.Count > 0 Then
                            codem = codem & "," & 1
                        Else
                            codem = codem & "," & 0
                        End If

                        ' The constant "85" and then 1 are fixed fields at these positions.
                        codem = codem & "," & "85"
                        codem = codem & "," & 1
                        ' Gets date_estakhdam from this person's employment order with the highest
                        ' olaviat. The olaviat subquery is limited to employment orders.
                        tblPayanKar = objDbfunctions.FunQry("select date_estakhdam from p_Ev_Ahkam_Moshakhasat where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and   code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and " & ClsFunction.toPersianSQL(" name_hokm=N'حکم استخدام' ") & _
                             "  and olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and   code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and " & ClsFunction.toPersianSQL(" name_hokm=N'حکم استخدام' ") & " ) ", ClsFunction.DataType.DataTable)

                        ' Slashes are removed from the hire date. A person with no employment
                        ' order stops the whole export; outside ChAll mode the message shows only
                        ' the generic error text.
                        If tblPayanKar.Rows.Count > 0 Then
                            codem = codem & "," & tblPayanKar.Rows(0)(0).ToString.Replace("/", "")
                        Else
                            If ChAll.Checked = True Then
                                If tahiyeNamedy = "" Then
                                    tahiyeNamedy = nameDeh
                                Else
                                    tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                End If
                                Exit Sub
                            Else
                                Pmsgbox.ShowMessage(1, "خطا", "خطا ", _
                                     Windows.Forms.MessageBoxButtons.OK, _
                                     Windows.Forms.MessageBoxIcon.Error, _
                                     Windows.Forms.MessageBoxDefaultButton.Button1, _
                                     Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If

                        End If
                        ' Here the max(olaviat) subquery covers all of the person's orders, not
                        ' only end-of-service ones. So a date is written only when the person's
                        ' most recent order is an end-of-service order; otherwise the field is
                        ' empty.
                        tblPayanKar = objDbfunctions.FunQry("select date_ejra from p_Ev_Ahkam_Moshakhasat where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and " & ClsFunction.toPersianSQL(" name_hokm=N'حکم پایان خدمت' ") & _
                                   "  and olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  ) ", ClsFunction.DataType.DataTable)
                        If tblPayanKar.Rows.Count > 0 Then
                            codem = codem & "," & tblPayanKar.Rows(0)(0).ToString.Replace("/", "")
                        Else
                            codem = codem & ","
                        End If
                        ' Takes the p_ep_maliat row with the latest tarikh_ejra up to day 31 of
                        ' the month. vaziat_moafiat and VaziatMahalKhamat are each written plus
                        ' one, so 0 becomes 1.
                        tblOther = objDbfunctions.FunQry_param("select vaziat_moafiat,VaziatMahalKhamat,maskan,darsad_maskan,otomobil,darsad_otomobil from p_ep_maliat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and tarikh_ejra<=@sal + '/" & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "/31'   and tarikh_ejra in (select max(tarikh_ejra) from p_ep_maliat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  and tarikh_ejra<=@sal + '/" & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "/31'   ) ", "@sal", t1.Text.Trim)
                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString) + 1

                            codem = codem & "," & Val(tblOther.Rows(0)(1).ToString) + 1
                        Else
                            If ChAll.Checked = True Then
                                If tahiyeNamedy = "" Then
                                    tahiyeNamedy = nameDeh
                                Else
                                    tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                End If
                                Exit Sub
                            Else
                                Pmsgbox.ShowMessage(1, " اطلاعات مالیات  پرسنل  " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                      Windows.Forms.MessageBoxButtons.OK, _
                                      Windows.Forms.MessageBoxIcon.Error, _
                                      Windows.Forms.MessageBoxDefaultButton.Button1, _
                                      Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If

                        End If
                        Dim tblEze As New DataTable
                        ' Mabeze is the person's overtime total for the period. It is taken out of
                        ' the taxable amount written next.
                        tblEze = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                        "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                            "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'اضافه کاری'  ", "@sal", t1.Text.Trim)
                        Dim Mabeze As Double = 0
                        If tblEze.Rows.Count > 0 Then
                            Mabeze = Val(tblEze.Rows(0)(0).ToString)
                        End If

                        tblEze = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                           "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                               "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'مشمول مالیات' ", "@sal", t1.Text.Trim)
                        ' When the taxable-item sum is 0, the figure is rebuilt as the main
                        ' taxable amount minus the employee insurance share (held in Mabeydi)
                        ' minus overtime. Otherwise it is the taxable sum minus overtime.
                        If tblEze.Rows.Count > 0 Then
                            If Val(tblEze.Rows(0)(0).ToString) = 0 Then
                                Dim tblhogogKolipardakhti As New DataTable
                                tblEze = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                   "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                       "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'بیمه تامین اجتماعی سهم کارگر' ", "@sal", t1.Text.Trim)

                                tblhogogKolipardakhti = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                      "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                          "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'مشمول مالیات اصلی' ", "@sal", t1.Text.Trim)

                                Dim mabhogogKolipardakh As Double = 0
                                Dim Mabeydi As Double = 0
                                If tblhogogKolipardakhti.Rows.Count > 0 Then
                                    mabhogogKolipardakh = Val(tblhogogKolipardakhti.Rows(0)(0).ToString)
                                End If
                                If tblEze.Rows.Count > 0 Then
                                    Mabeydi = Val(tblEze.Rows(0)(0).ToString)
                                End If

                                ' Example: main taxable 10,000,000, insurance share 700,000 and
                                ' overtime 1,500,000 give 7,800,000.
                                codem = codem & "," & mabhogogKolipardakh - Mabeydi - Mabeze
                            Else
                                ' Example: taxable 9,000,000 minus overtime 1,500,000 gives
                                ' 7,500,000.
                                codem = codem & "," & Val(tblEze.Rows(0)(0).ToString) - Mabeze
                            End If

                        Else
                            codem = codem & ",0"
                        End If
                        Dim Mabeydihogog As DataTable
                        Mabeydihogog = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                             "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                 "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'مشمول مالیات' ", "@sal", t1.Text.Trim)

                        Dim tblMashmolMaliatasli As New DataTable
                        tblMashmolMaliatasli = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                           "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                               "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'مشمول مالیات اصلی' ", "@sal", t1.Text.Trim)

                        ' A fixed 0 field follows the taxable amount.
                        codem = codem & ",0"

                        Dim Tblmaskan As DataTable
                        ' This lookup takes the latest p_ep_maliat row with no date cap. The
                        ' earlier lookup limited tarikh_ejra to the month end, so the two can
                        ' return different rows.
                        Tblmaskan = objDbfunctions.FunQry("select maskan,darsad_maskan,otomobil,darsad_otomobil from p_ep_maliat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                        "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and tarikh_ejra in (select max(tarikh_ejra)  from p_ep_maliat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                        "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)

                        If Tblmaskan.Rows.Count > 0 Then


                            ' maskan equal to the furnished-housing text writes 2, the
                            ' unfurnished-housing text writes 3, and any other value writes 1.
                            ' darsad_maskan follows as a number.
                            If Trim(Tblmaskan.Rows(0)(0).ToString) = "مسکن با اثاثه" Then
                                codem = codem & "," & "2"
                            Else
                                If Trim(Tblmaskan.Rows(0)(0).ToString) = "مسکن بدون اثاثه" Then
                                    codem = codem & "," & "3"
                                Else
                                    codem = codem & "," & "1"
                                End If
                            End If
                            codem = codem & "," & Val(Tblmaskan.Rows(0)(1).ToString)
                            ' otomobil equal to the car-with-driver text writes 2 and any other
                            ' value writes 1. darsad_otomobil follows as a number.
                            If Trim(Tblmaskan.Rows(0)(2).ToString) = "اتومبیل با راننده" Then
                                codem = codem & "," & "2"
                            Else
                                If Trim(Tblmaskan.Rows(0)(2).ToString) = "اتومبیل با راننده" Then
                                    codem = codem & "," & "3"
                                Else
                                    codem = codem & "," & "1"
                                End If
                            End If
                            codem = codem & "," & Val(Tblmaskan.Rows(0)(3).ToString)
                        Else

                            ' No tax row for the person stops the export, as at the earlier
                            ' p_ep_maliat check.
                            If ChAll.Checked = True Then
                                If tahiyeNamedy = "" Then
                                    tahiyeNamedy = nameDeh
                                Else
                                    tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                End If
                                Exit Sub
                            Else
                                Pmsgbox.ShowMessage(1, "  اطلاعات مالیات پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                       Windows.Forms.MessageBoxButtons.OK, _
                                       Windows.Forms.MessageBoxIcon.Error, _
                                       Windows.Forms.MessageBoxDefaultButton.Button1, _
                                       Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If

                        End If
                        ' Two fixed 0 fields.
                        codem = codem & ",0"

                        codem = codem & "," & 0


                        tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                            "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'مشمول مالیات' ", "@sal", t1.Text.Trim)

                        Dim tblMashmolMaliatasli2 As DataTable
                        tblMashmolMaliatasli2 = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                          "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                              "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'مشمول مالیات اصلی' ", "@sal", t1.Text.Trim)
                        ' When the taxable sum is 0, the insurance-share sum is written instead.
                        ' Otherwise the absolute difference between the taxable and main-taxable
                        ' sums is written. Example: 12,000,000 and 10,000,000 give 2,000,000, and
                        ' the same result with the two swapped.
                        If tblOther.Rows.Count > 0 Then
                            If Val(tblOther.Rows(0)(0).ToString) = 0 Then
                                tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                   "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                       "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'بیمه تامین اجتماعی سهم کارگر' ", "@sal", t1.Text.Trim)
                                If tblOther.Rows.Count > 0 Then
                                    codem = codem & "," & Val(tblOther.Rows(0)(0).ToString)
                                Else
                                    codem = codem & ",0"
                                End If
                            Else
                                codem = codem & "," & Math.Abs(Val(tblOther.Rows(0)(0).ToString) - Val(tblMashmolMaliatasli2.Rows(0)(0).ToString))

                            End If

                        Else
                            codem = codem & ",0"
                        End If
                        ' Two fixed 0 fields come before the overtime total.
                        codem = codem & ",0"
                        codem = codem & ",0"


                        ' The overtime sum is written as a field of its own here, even though it
                        ' was already taken out of the taxable amount above.
                        tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                          "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                              "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  name_amalkar = N'اضافه کاری' ", "@sal", t1.Text.Trim)
                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString)
                        Else
                            codem = codem & ",0"
                        End If



                        ' This branch runs when set_data.name_shercat contains a fixed substring
                        ' and NoeMali is 1. It adds a correlated check against
                        ' p_av_mazaya_khososiat: the item must have maliat = '1' and issue and
                        ' effective year/month no later than this period, and the newest
                        ' qualifying row is picked by ORDER BY.
                        If InStr(set_data.name_shercat, "میانه") > 0 And set_narmafzar.NoeMali = 1 Then

                            tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                  "    and  sal_jari=@sal " & _
                                                  "and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  (name_amalkar <> N'اضافه کاری' and name_amalkar<> N'عیدی و پاداش' and   name_amalkar<>N'کارکرد موثر'" & _
                                                  " and name_amalkar <> N'پایانکار'  and  name_amalkar <> N'پایان کار' ) and name_amalkar in(select top(1) name_mazaya from p_av_moarefi_mazaya where noe_mazaya <>N'حکمی' ) and name_amalkar in(select top(1) name_mazaya from p_av_mazaya_khososiat where  p_M_Mohasebe_HogogShowKoliFuShow.code_dy=code_dy and p_M_Mohasebe_HogogShowKoliFuShow.code_da=code_da and p_M_Mohasebe_HogogShowKoliFuShow.code_estakhdam =code_estekhdam and maliat='1' and (sale_sodor<@sal or (sale_sodor=@sal and " & _
                      "mahe_sodor<='" & (c1.SelectedIndex + 1).ToString & "'  ))   and (sale_ejra<@sal or (sale_ejra=@sal and " & _
                      "mahe_ejra<='" & (c1.SelectedIndex + 1).ToString & "'  ))   and p_M_Mohasebe_HogogShowKoliFuShow.name_amalkar =name_mazaya  ORDER BY sale_sodor DESC, mahe_sodor DESC  )", "@sal", t1.Text.Trim)


                        Else

                            ' Sums the person's items other than overtime, bonus, effective-work
                            ' and end-of-work rows. Each in(select top(1) ...) subquery returns a
                            ' single name_mazaya, so at most one item name can pass each filter.
                            tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                  "    and  sal_jari=@sal " & _
                                                  "and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  (name_amalkar <> N'اضافه کاری' and name_amalkar<> N'عیدی و پاداش' and   name_amalkar<>N'کارکرد موثر'" & _
                                                  " and name_amalkar <> N'پایانکار'  and  name_amalkar <> N'پایان کار' ) and name_amalkar in(select top(1) name_mazaya from p_av_moarefi_mazaya where noe_mazaya <>N'حکمی' )  ", "@sal", t1.Text.Trim)

                        End If

                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString)

                        Else
                            codem = codem & ",0"
                        End If

                        ' Four fixed 0 fields.
                        codem = codem & ",0"
                        codem = codem & ",0"
                        codem = codem & ",0"
                        codem = codem & ",0"
                        ' With NoeMali 3 the bonus comes from the bonus item in the staging table.
                        ' Otherwise, when CheckBx1 is unchecked, it is the sum of Mablag in
                        ' p_M_Mohasebe_Eydi under this period's headers with sabt = '1'.
                        If set_narmafzar.NoeMali = 3 Then
                            tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                  "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                      "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar = N'عیدی و پاداش'  ", "@sal", t1.Text.Trim)

                        Else

                            If CheckBx1.Checked = False Then
                                tblOther = objDbfunctions.FunQry_param("select sum(Mablag) from p_M_Mohasebe_Eydi " & _
                                                                    " where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                                   "    and  Id In (select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1) & "' and sabt ='1')", "@sal", t1.Text.Trim)

                            End If

                        End If
                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString)
                        Else
                            codem = codem & ",0"
                        End If
                        ' Adds together end-of-work, leave balance, leave buy-back and service
                        ' buy-back items into one field.
                        tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                            "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (name_amalkar = N'پایانکار' or  name_amalkar = N'پایان کار' or  name_amalkar = N'مانده مرخصی'  or  name_amalkar = N'باز خرید مرخصی'  or  name_amalkar = N'باز خرید سنوات')  ", "@sal", t1.Text.Trim)
                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString)
                        Else
                            codem = codem & ",0"
                        End If

                        ' Three fixed 0 fields.
                        codem = codem & ",0"

                        codem = codem & ",0"
                        codem = codem & ",0"
                        Dim TblEydimahaneHogogi As New DataTable

                        ' Mabeydimahanehogogi is the person's Eydi tax for the period. It stays 0
                        ' when CheckBx1 is checked.
                        TblEydimahaneHogogi = objDbfunctions.FunQry_param("select sum(Maliayat) from p_M_Mohasebe_Eydi " & _
                                                                    " where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                                   "    and  Id In (select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1) & "' and sabt ='1')", "@sal", t1.Text.Trim)
                        Dim Mabeydimahanehogogi As Double = 0
                        If TblEydimahaneHogogi.Rows.Count > 0 And CheckBx1.Checked = False Then
                            Mabeydimahanehogogi = Val(TblEydimahaneHogogi.Rows(0)(0).ToString)
                        End If

                        Dim Tbl As New DataTable
                        ' Only with NoeMali 3, the tax item is read from the function for month
                        ' c1.SelectedIndex without the +1. That is one below the month number used
                        ' elsewhere: with SelectedIndex 4, this reads month 4 while the other
                        ' queries use 5.
                        If set_narmafzar.NoeMali = 3 Then

                            Tbl = objDbfunctions.FunQry_param("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ,0,@sal ," & (c1.SelectedIndex).ToString & " ) " & _
                                                        "where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                                     "    and    sal_jari=@sal and mah_jari=" & (c1.SelectedIndex).ToString & "    " & _
                             "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and    name_amalkar=N'مالیات'   ", "@sal", t1.Text.Trim)
                        End If
                        Dim MaberHogogi As Double = 0
                        If Tbl.Rows.Count > 0 Then
                            MaberHogogi = Val(Tbl.Rows(0)(0).ToString)
                            If Val(Tbl.Rows(0)(0).ToString) < 0 Then
                                Shomaresaneh = 1
                            End If
                        End If

                        ' A positive earlier-month tax is dropped unless a negative one has been
                        ' seen earlier in this call. Example: a first person at -50,000 sets
                        ' Shomaresaneh and adds -50,000; a later person at +30,000 then keeps the
                        ' +30,000.
                        If MaberHogogi > 0 And Shomaresaneh = 0 Then
                            MaberHogogi = 0
                        End If

                        ' The tax field is the sum of the tax and employee-exemption-tax items
                        ' plus the Eydi tax plus MaberHogogi. Example: 1,000,000 + 200,000 +
                        ' (-50,000) = 1,150,000.
                        tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                            "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') ", "@sal", t1.Text.Trim)
                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString) + Mabeydimahanehogogi + MaberHogogi
                        Else
                            codem = codem & "," & Mabeydimahanehogogi.ToString
                        End If
                        ' The same query and total are repeated, so the line ends with two equal
                        ' tax fields.
                        tblOther = objDbfunctions.FunQry_param(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                            "    and  sal_jari=@sal and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'   " & _
                                                "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') ", "@sal", t1.Text.Trim)
                        If tblOther.Rows.Count > 0 Then
                            codem = codem & "," & Val(tblOther.Rows(0)(0).ToString) + Mabeydimahanehogogi + MaberHogogi
                        Else
                            codem = codem & "," & Mabeydimahanehogogi.ToString
                        End If
                        ' Each person's line is written only after all their lookups succeed.
                        ' Returning partway leaves the lines already written for earlier people.
                        SWH.WriteLine(codem)

                    Next tedad
                    ' Flush and Close run only when the loop completes without an early return.
                    SWH.Flush()
                    SWH.Close()
                End If

                ' The WP file is produced only when CheckBox4 is checked.
                If CheckBox4.Checked = True Then

                    Dim TblEtlatTaahol As New DataTable

                    TextKol = ""
                    Try
                        ' Removes any WP file by exact name before the existence test below. An
                        ' error when no such file exists is ignored.
                        Kill(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WP" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT")
                    Catch ex As Exception

                    End Try
                    Dim sabiq As String
                    If CheckBox4.Checked = True Then
                        If Not File.Exists(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WP" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT") Then
                            Dim SWP As StreamWriter
                            SWP = New StreamWriter(dlg.SelectedPath & "\" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "\WP" & t1.Text.Trim & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & ".TXT", True, System.Text.Encoding.Unicode)
                            sabiq = ""

                            ' Each WP line starts with meliat plus one, from p_Ep_sayer. Example:
                            ' 0 becomes "1". A person with no p_Ep_sayer row stops the export.
                            For tedad = 0 To dtlist.Rows.Count - 1
                                Dim tblEtlatTaahol2 As DataTable
                                tblEtlatTaahol2 = objDbfunctions.FunQry("select meliat,code_keshvar from p_Ep_sayer where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                       "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                If tblEtlatTaahol2.Rows.Count > 0 Then
                                    sabiq = Val(tblEtlatTaahol2.Rows(0)(0).ToString) + 1

                                Else
                                    If ChAll.Checked = True Then
                                        If tahiyeNamedy = "" Then
                                            tahiyeNamedy = nameDeh
                                        Else
                                            tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                        End If
                                        Exit Sub
                                    Else
                                        Pmsgbox.ShowMessage(1, "تابعیت پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                               Windows.Forms.MessageBoxButtons.OK, _
                                               Windows.Forms.MessageBoxIcon.Error, _
                                               Windows.Forms.MessageBoxDefaultButton.Button1, _
                                               Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub
                                    End If
                                End If
                                Dim tblEtlatTaahol3 As DataTable
                                ' Writes 2 if the staging table has more than one sum_daryafti row
                                ' for the person up to this period, and 1 otherwise, including
                                ' when the count is 0.
                                tblEtlatTaahol3 = objDbfunctions.FunQry_param("select count (sal_jari) from       p_M_Mohasebe_HogogShowKoliFuShow    where noe_amalkar='sum_daryafti' and ((sal_jari=@sal and mah_jari<='" & (c1.SelectedIndex + 1).ToString & "' ) or sal_jari<@sal) and code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'", "@sal", t1.Text.Trim)
                                If tblEtlatTaahol3.Rows.Count > 0 Then
                                    If Val(tblEtlatTaahol3.Rows(0)(0).ToString) > 1 Then
                                        sabiq = sabiq & "," & 2
                                    Else
                                        sabiq = sabiq & "," & 1
                                    End If
                                Else
                                    sabiq = sabiq & "," & 1
                                End If


                                ' Next come code_mali, name_p, family_p, code_keshvar from
                                ' p_Ep_sayer and sh_shanasname, written as stored apart from
                                ' trimming.
                                Dim tblPersnel As DataTable
                                tblPersnel = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "' " & _
                                     "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                sabiq = sabiq & "," & Trim(tblPersnel.Rows(0)("code_mali").ToString)
                                sabiq = sabiq & "," & Trim(tblPersnel.Rows(0)("name_p").ToString)
                                sabiq = sabiq & "," & Trim(tblPersnel.Rows(0)("family_p").ToString)
                                sabiq = sabiq & "," & tblEtlatTaahol2.Rows(0)("code_keshvar").ToString.Trim

                                sabiq = sabiq & "," & Trim(tblPersnel.Rows(0)("sh_shanasname").ToString)

                                ' Uses the education row marked balatarin = '1' with the highest
                                ' code_tahsil. A code_madrak above 1 is written one lower: 5 gives
                                ' 4, while 1 or 0 is written unchanged. A person with no such row
                                ' stops the export.
                                tblEtlatTaahol = objDbfunctions.FunQry("select code_madrak from p_ep_tahsilat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                     " and  balatarin='1' " & _
                                      "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_tahsil in (select max(code_tahsil) " & _
                                      " from p_ep_tahsilat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "' and  balatarin='1' " & _
                                        "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)
                                If tblEtlatTaahol.Rows.Count > 0 Then
                                    If Val(tblEtlatTaahol.Rows(0)("code_madrak").ToString) > 1 Then
                                        sabiq = sabiq & "," & Val(tblEtlatTaahol.Rows(0)("code_madrak").ToString) - 1
                                    Else
                                        sabiq = sabiq & "," & Trim(tblEtlatTaahol.Rows(0)("code_madrak").ToString)

                                    End If
                                Else
                                    If ChAll.Checked = True Then
                                        If tahiyeNamedy = "" Then
                                            tahiyeNamedy = nameDeh
                                        Else
                                            tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                        End If
                                        Exit Sub
                                    Else
                                        Pmsgbox.ShowMessage(1, "مدرک پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                               Windows.Forms.MessageBoxButtons.OK, _
                                               Windows.Forms.MessageBoxIcon.Error, _
                                               Windows.Forms.MessageBoxDefaultButton.Button1, _
                                               Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub
                                    End If
                                End If

                                Dim tblShogl As New DataTable
                                ' Reads the job name (looked up in p_shogl), hire date, workplace
                                ' and employment code from the person's order with the highest
                                ' olaviat in p_Ev_Ahkam_Moshakhasat_show.
                                tblShogl = objDbfunctions.FunQry("SELECT (SELECT top(1) name_shogl from p_shogl where code_shogl=p_Ev_Ahkam_Moshakhasat_show.code_shogle) as name_shogl,date_estakhdam,name_mahal,code_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'       " & _
                                   " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and olaviat in (" & _
                                   "SELECT max(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'       " & _
                                   " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ", ClsFunction.DataType.DataTable)
                                If tblShogl.Rows.Count > 0 Then
                                    ' An empty job name, or any exception while reading it, is
                                    ' treated as a missing job and stops the export.
                                    Try

                                        If Trim(tblShogl.Rows(0)("name_shogl").ToString) = "" Then
                                            If ChAll.Checked = True Then
                                                If tahiyeNamedy = "" Then
                                                    tahiyeNamedy = nameDeh
                                                Else
                                                    tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                                End If
                                                Exit Sub
                                            Else
                                                Pmsgbox.ShowMessage(1, "شغل  پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                              Windows.Forms.MessageBoxButtons.OK, _
                                              Windows.Forms.MessageBoxIcon.Error, _
                                              Windows.Forms.MessageBoxDefaultButton.Button1, _
                                              Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                Exit Sub
                                            End If

                                        End If
                                    Catch ex As Exception
                                        If ChAll.Checked = True Then
                                            If tahiyeNamedy = "" Then
                                                tahiyeNamedy = nameDeh
                                            Else
                                                tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                            End If
                                            Exit Sub
                                        Else
                                            Pmsgbox.ShowMessage(1, "شغل  پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                             Windows.Forms.MessageBoxButtons.OK, _
                                             Windows.Forms.MessageBoxIcon.Error, _
                                             Windows.Forms.MessageBoxDefaultButton.Button1, _
                                             Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            Exit Sub
                                        End If

                                    End Try
                                    sabiq = sabiq & "," & Trim(tblShogl.Rows(0)("name_shogl").ToString)
                                Else
                                    If ChAll.Checked = True Then
                                        If tahiyeNamedy = "" Then
                                            tahiyeNamedy = nameDeh
                                        Else
                                            tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                        End If
                                        Exit Sub
                                    Else
                                        Pmsgbox.ShowMessage(1, "شغل  پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                            Windows.Forms.MessageBoxButtons.OK, _
                                            Windows.Forms.MessageBoxIcon.Error, _
                                            Windows.Forms.MessageBoxDefaultButton.Button1, _
                                            Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub
                                    End If

                                End If

                                Dim tblBimet As DataTable
                                ' Uses the insurance header with the latest tarikh_bime_shode on
                                ' or before the first day of the month, ignoring empty and NULL
                                ' dates.
                                tblBimet = objDbfunctions.FunQry_param("select noe_bime,name_bime,shomare_daftarche from p_ep_bime_sarbarg where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'       " & _
                                   " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and " & _
                                   " ( tarikh_bime_shode <>'' and tarikh_bime_shode is not null and tarikh_bime_shode in(select max(tarikh_bime_shode)  from p_ep_bime_sarbarg where tarikh_bime_shode<=@sal + '/" & ClsFunction.set_mah((c1.SelectedIndex + 1)).ToString & "/01' and " & _
                                  "code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'       " & _
                                  " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ))  " & _
                                     " ORDER BY  tarikh_bime_shode DESC ", "@sal", t1.Text.Trim)
                                If tblBimet.Rows.Count > 0 Then
                                    ' noe_bime is remapped 0→2, 1→1, 2→5, 3→4 and 4→3. Any other
                                    ' value appends no field, which shortens the line by one
                                    ' field. name_bime and shomare_daftarche follow.
                                    If Val(tblBimet.Rows(0)(0).ToString) = 0 Then
                                        sabiq = sabiq & "," & 2
                                    End If
                                    If Val(tblBimet.Rows(0)(0).ToString) = 1 Then
                                        sabiq = sabiq & "," & 1
                                    End If
                                    If Val(tblBimet.Rows(0)(0).ToString) = 2 Then
                                        sabiq = sabiq & "," & 5
                                    End If
                                    If Val(tblBimet.Rows(0)(0).ToString) = 3 Then
                                        sabiq = sabiq & "," & 4
                                    End If
                                    If Val(tblBimet.Rows(0)(0).ToString) = 4 Then
                                        sabiq = sabiq & "," & 3
                                    End If

                                    sabiq = sabiq & "," & Trim(tblBimet.Rows(0)("name_bime").ToString)
                                    sabiq = sabiq & "," & Trim(tblBimet.Rows(0)("shomare_daftarche").ToString)
                                Else
                                    ' Unlike the other checks, a missing insurance record shows
                                    ' the message and returns even in ChAll mode, and does not add
                                    ' nameDeh to tahiyeNamedy.
                                    Pmsgbox.ShowMessage(1, " بیمه پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                       Windows.Forms.MessageBoxButtons.OK, _
                                       Windows.Forms.MessageBoxIcon.Error, _
                                       Windows.Forms.MessageBoxDefaultButton.Button1, _
                                       Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub
                                End If

                                ' A fixed 0 and an empty field come before the hire date.
                                sabiq = sabiq & "," & 0
                                sabiq = sabiq & ","
                                If tblShogl.Rows.Count > 0 Then
                                    sabiq = sabiq & "," & Trim(tblShogl.Rows(0)("date_estakhdam").ToString).Replace("/", "")
                                    ' nstekhdam is a String that takes the integer codes by
                                    ' implicit conversion. It starts at "6".
                                    Dim nstekhdam As String = 6
                                    Dim tblnostekhdam As New DataTable
                                    Dim noe_estekhdam As String
                                    tblnostekhdam = objDbfunctions.FunQry("select NoeEstekhdamAsli from p_estekhdam where code_estekhdam='" & Val(tblShogl.Rows(0)("code_estakhdam").ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    ' NoeEstekhdamAsli for the order's employment code is mapped
                                    ' through six fixed texts to 1–6. A text outside those six, or
                                    ' no p_estekhdam row, stops the export.
                                    If tblnostekhdam.Rows.Count > 0 Then
                                        noe_estekhdam = tblnostekhdam.Rows(0)(0).ToString.Trim
                                        If noe_estekhdam = "قراردادی" Then
                                            nstekhdam = 1
                                        Else

                                            If noe_estekhdam = "شرکتی" Then
                                                nstekhdam = 2
                                            Else
                                                If noe_estekhdam = "رسمی" Then
                                                    nstekhdam = 3
                                                Else
                                                    If noe_estekhdam = "پیمانی" Then
                                                        nstekhdam = 4
                                                    Else
                                                        If noe_estekhdam = "مامور" Then
                                                            nstekhdam = 5


                                                        Else
                                                            If noe_estekhdam = "سایر" Then
                                                                nstekhdam = 6
                                                            Else
                                                                If ChAll.Checked = True Then
                                                                    If tahiyeNamedy = "" Then
                                                                        tahiyeNamedy = nameDeh
                                                                    Else
                                                                        tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                                                    End If
                                                                    Exit Sub
                                                                Else
                                                                    Pmsgbox.ShowMessage(1, " نوع استخدام اصلی برای کد استخدام " & Val(tblShogl.Rows(0)("code_estakhdam").ToString) & " ثبت نشده است", "خطا ", _
                                                               Windows.Forms.MessageBoxButtons.OK, _
                                                               Windows.Forms.MessageBoxIcon.Error, _
                                                               Windows.Forms.MessageBoxDefaultButton.Button1, _
                                                               Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                                End If

                                                                Exit Sub
                                                            End If

                                                        End If
                                                    End If

                                                End If
                                            End If
                                        End If

                                    Else
                                        If ChAll.Checked = True Then
                                            If tahiyeNamedy = "" Then
                                                tahiyeNamedy = nameDeh
                                            Else
                                                tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                            End If
                                            Exit Sub
                                        Else
                                            Pmsgbox.ShowMessage(1, " نوع استخدام اصلی برای کد استخدام " & Val(tblShogl.Rows(0)("code_estakhdam").ToString) & " ثبت نشده است", "خطا ", _
                                           Windows.Forms.MessageBoxButtons.OK, _
                                           Windows.Forms.MessageBoxIcon.Error, _
                                           Windows.Forms.MessageBoxDefaultButton.Button1, _
                                           Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        End If

                                        Exit Sub
                                    End If

                                    ' After the employment-type code comes the workplace name,
                                    ' name_mahal, trimmed.
                                    sabiq = sabiq & "," & nstekhdam
                                    sabiq = sabiq & "," & Trim(tblShogl.Rows(0)("name_mahal").ToString)
                                Else
                                    If ChAll.Checked = True Then
                                        If tahiyeNamedy = "" Then
                                            tahiyeNamedy = nameDeh
                                        Else
                                            tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                        End If
                                        Exit Sub
                                    Else
                                        Pmsgbox.ShowMessage(1, "خطا", "خطا ", _
                                           Windows.Forms.MessageBoxButtons.OK, _
                                           Windows.Forms.MessageBoxIcon.Error, _
                                           Windows.Forms.MessageBoxDefaultButton.Button1, _
                                           Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub
                                    End If

                                End If

                                Dim tblMaliat2 As DataTable
                                ' Uses the latest p_ep_maliat row again, with no date cap, and
                                ' writes VaziatMahalKhamat+1, NoeGarardad+1, an empty field and
                                ' vaziat_moafiat+1.
                                tblMaliat2 = objDbfunctions.FunQry("select VaziatMahalKhamat,NoeGarardad,vaziat_moafiat from p_ep_maliat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                      "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and tarikh_ejra in (select max(tarikh_ejra)  from p_ep_maliat where code_p='" & Trim(dtlist.Rows(tedad).Item(0).ToString) & "'  " & _
                                      "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)

                                If tblMaliat2.Rows.Count > 0 Then
                                    sabiq = sabiq & "," & Val(tblMaliat2.Rows(0)(0).ToString) + 1
                                    sabiq = sabiq & "," & Val(tblMaliat2.Rows(0)(1).ToString) + 1
                                    sabiq = sabiq & ","
                                    sabiq = sabiq & "," & Val(tblMaliat2.Rows(0)(2).ToString) + 1
                                Else
                                    If ChAll.Checked = True Then
                                        If tahiyeNamedy = "" Then
                                            tahiyeNamedy = nameDeh
                                        Else
                                            tahiyeNamedy = tahiyeNamedy & " ، " & nameDeh
                                        End If
                                        Exit Sub
                                    Else
                                        Pmsgbox.ShowMessage(1, "  اطلاعات مالیات پرسنل " & Trim(dtlist.Rows(tedad).Item(0).ToString) & " ثبت نشده است", "خطا ", _
                                   Windows.Forms.MessageBoxButtons.OK, _
                                   Windows.Forms.MessageBoxIcon.Error, _
                                   Windows.Forms.MessageBoxDefaultButton.Button1, _
                                   Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub
                                    End If
                                End If
                                ' The line ends with 0 and an empty field.
                                sabiq = sabiq & "," & 0
                                sabiq = sabiq & ","
                                SWP.WriteLine(sabiq)
                            Next

                            ' As with the WH file, the writer is flushed and closed only when
                            ' every person has been written.
                            SWP.Flush()
                            SWP.Close()
                        End If

                    End If
                End If
                ' The success message is shown only outside ChAll mode, so a batch caller can
                ' report tahiyeNamedy once at the end instead.
                If ChAll.Checked = False Then
                    Pmsgbox.ShowMessage(1, "تهیه دیسکت داریی انجام شد", "پیغام ", _
              Windows.Forms.MessageBoxButtons.OK, _
              Windows.Forms.MessageBoxIcon.Information, _
              Windows.Forms.MessageBoxDefaultButton.Button1, _
              Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
        End If

    End Sub


End Class
