' Stores and prints cheque layout settings. Each save copies the on-screen offsets for one cheque
' field into the form's paired v_/h_ fields. It then inserts or updates a moshakhasat_chek row for
' every entity in scope that has the configured account, and finally calls print. printnew1 builds
' the chek_malat_aslinew Crystal report, fills its parameters from the sanad2 line selected in
' Form_sanad_ha1a, places five report objects from the same shared offset fields and prints
' through Form_gozaresh's viewer. Option Compare Text makes every = string comparison ignore case.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paired offsets per cheque field. A v_ value becomes a report object's Top after being
    ''' subtracted from v_ch, and an h_ value is added to the left margin to give its Left; h_ch
    ''' itself sets that margin. Each pair is saved to the same-named v_/h_ columns of
    ''' moshakhasat_chek, except that mab_nagde goes to the mab_a columns and ShMelli to the shmali
    ''' columns.
    ''' </summary>
    Public v_ch, h_ch, v_mab_nagde, h_mab_nagde, v_mab_h, h_mab_h, v_date_h, h_date_h, v_date_a, h_date_a, v_vagh, h_vagh, v_ShMelli, h_ShMelli As Decimal
    ''' <summary>
    ''' Holds the sanad2 line read by printnew1; sabt declares its own local dt and never touches
    ''' this one.
    ''' </summary>
    Dim dt As DataTable

    ''' <summary>
    ''' Account codes that sabt uses to check that each entity has a code_hasab row, and that it
    ''' also writes as key columns of the saved row; they must be set before saving.
    ''' </summary>
    Public code_g, code_k, code_m, code_t, code_t2 As Integer

    ''' <summary>
    ''' Supplies the h_ value of the selected pair, and MaskedTextBox6 supplies the v_ value. Both
    ''' are read with Val, which keeps only a leading number, so "abc" gives 0 and "12cm" gives 12.
    ''' </summary>
    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    ''' <summary>
    ''' Its item order decides which pair a save changes: items 0 to 6 map to ch, date_a, date_h,
    ''' mab_nagde, mab_h, vagh and ShMelli.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Its Val becomes code_2, part of the key used to find an existing moshakhasat_chek row.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Private WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Font name applied to report field objects in printnew1; only A1Tahoma and Titr are acted on.
    ''' </summary>
    Friend WithEvents cc1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Writes all seven offset pairs, not only the one just edited, so the pairs left unchanged
    ''' keep whatever values the fields already held. Any exception ends in the fixed error message
    ''' and skips print. That includes a ComboBox1 with fewer than seven items.
    ''' </summary>
    Private Sub sabt()
        Try
            ' Comparisons use trimmed text. Example: choosing item 2 with 6.5 in MaskedTextBox6
            ' and 3 in MaskedTextBox5 sets v_date_h = 6.5 and h_date_h = 3, and every other pair
            ' is left as it was.
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(0)) Then
                v_ch = Val(MaskedTextBox6.Text)
                h_ch = Val(MaskedTextBox5.Text)

            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(1)) Then
                v_date_a = Val(MaskedTextBox6.Text)
                h_date_a = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(2)) Then
                v_date_h = Val(MaskedTextBox6.Text)
                h_date_h = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(3)) Then
                v_mab_nagde = Val(MaskedTextBox6.Text)
                h_mab_nagde = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(4)) Then
                v_mab_h = Val(MaskedTextBox6.Text)
                h_mab_h = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(5)) Then
                v_vagh = Val(MaskedTextBox6.Text)
                h_vagh = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(6)) Then
                v_ShMelli = Val(MaskedTextBox6.Text)
                h_ShMelli = Val(MaskedTextBox5.Text)
            End If
            Dim dt As New DataTable
            Dim s As String = ""

            ' Unchecked limits the scope to entities matching the current code_dy, code_da and
            ' code_b. Checked leaves only the sabt=1 filter, so every registered dehyari row is
            ' processed.
            If CheckBox1.Checked = False Then
                s = " and  code_dy='" & set_data.code_dy & "' and  code_da='" & set_data.code_da & "' and  code_b='" & set_data.code_b & "'    "

            End If
            dt = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari  where sabt=1 " & s, ClsFunction.DataType.DataTable)
            ' Outside NoeMali 3 the current entity from set_data is appended in the query's column
            ' order, so it is processed even if the query did not return it. If the query did
            ' return it, that entity is handled twice and the second pass takes the update branch.
            If Not set_narmafzar.NoeMali = 3 Then
                dt.Rows.Add(set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            End If

            If dt.Rows.Count > 0 Then
                For r_d As Integer = 0 To dt.Rows.Count - 1
                    Dim dt2 As New DataTable
                    ' The entity is skipped unless code_hasab has a row for this financial year,
                    ' its entity codes and the full account code code_g through code_t2.
                    dt2 = objDbfunctions.FunQry(" select code_h from code_hasab  where salmali=" & set_data.id_salmali & " and code_g=" & code_g & "  and code_k=" & code_k & "  and code_m=" & code_m & "  and code_t=" & code_t & "   and  code_t2=" & code_t2 & "   and code_a='" & dt.Rows(r_d).Item("code_a").ToString & "'  and code_sh='" & dt.Rows(r_d).Item("code_sh").ToString & "' and code_b='" & dt.Rows(r_d).Item("code_b").ToString & "' and code_da='" & dt.Rows(r_d).Item("code_da").ToString & "' and code_dy='" & dt.Rows(r_d).Item("code_dy").ToString & "' ", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        Dim dt3 As New DataTable
                        dt3 = objDbfunctions.FunQry(" select * from moshakhasat_chek where salmali=" & set_data.id_salmali & " and code_2=" & Val(TextBox1.Text) & "and code_a='" & dt.Rows(r_d).Item("code_a").ToString & "'  and code_sh='" & dt.Rows(r_d).Item("code_sh").ToString & "' and code_b='" & dt.Rows(r_d).Item("code_b").ToString & "' and code_da='" & dt.Rows(r_d).Item("code_da").ToString & "' and code_dy='" & dt.Rows(r_d).Item("code_dy").ToString & "'", ClsFunction.DataType.DataTable)
                        ' If no row exists yet for this year, code_2 and entity, one is inserted
                        ' with code_1 fixed at 103. Otherwise the existing row is updated in
                        ' place.
                        If dt3.Rows.Count < 1 Then
                            Dim sqlc As New SqlCommand
                            sqlc.Connection = ClsFunction.setcon()
                            sqlc.CommandText = "insert into moshakhasat_chek(salmali,code_1,code_2,nomode,v_ch,h_ch,v_mab_a,h_mab_a,v_mab_h,h_mab_h,v_date_a,h_date_a,v_date_h,h_date_h,v_vagh,h_vagh ,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy , v_shmali,h_shmali)" _
                            & "values(@salmali,@code_1,@code_2,@nomode,@v_ch,@h_ch,@v_mab_a,@h_mab_a,@v_mab_h,@h_mab_h,@v_date_a,@h_date_a,@v_date_h,@h_date_h,@v_vagh,@h_vagh,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy , @v_shmali,@h_shmali)"

                            sqlc.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            sqlc.Parameters.AddWithValue("@code_1", 103)
                            sqlc.Parameters.AddWithValue("@code_2", Val(TextBox1.Text))
                            sqlc.Parameters.AddWithValue("@nomode", Trim(ComboBox2.Text))
                            sqlc.Parameters.AddWithValue("@v_ch", v_ch)
                            sqlc.Parameters.AddWithValue("@h_ch", h_ch)
                            sqlc.Parameters.AddWithValue("@v_mab_a", v_mab_nagde)
                            sqlc.Parameters.AddWithValue("@h_mab_a", h_mab_nagde)
                            sqlc.Parameters.AddWithValue("@v_mab_h", v_mab_h)
                            sqlc.Parameters.AddWithValue("@h_mab_h", h_mab_h)
                            sqlc.Parameters.AddWithValue("@v_date_a", v_date_a)
                            sqlc.Parameters.AddWithValue("@h_date_a", h_date_a)
                            sqlc.Parameters.AddWithValue("@v_date_h", v_date_h)
                            sqlc.Parameters.AddWithValue("@h_date_h", h_date_h)
                            sqlc.Parameters.AddWithValue("@v_vagh", v_vagh)
                            sqlc.Parameters.AddWithValue("@h_vagh", h_vagh)
                            sqlc.Parameters.AddWithValue("@code_g", code_g)
                            sqlc.Parameters.AddWithValue("@code_k", code_k)
                            sqlc.Parameters.AddWithValue("@code_m", code_m)
                            sqlc.Parameters.AddWithValue("@code_t", code_t)
                            sqlc.Parameters.AddWithValue("@code_t2", code_t2)
                            sqlc.Parameters.AddWithValue("@code_a", dt.Rows(r_d).Item("code_a").ToString)
                            sqlc.Parameters.AddWithValue("@code_sh", dt.Rows(r_d).Item("code_sh").ToString)
                            sqlc.Parameters.AddWithValue("@code_b", dt.Rows(r_d).Item("code_b").ToString)
                            sqlc.Parameters.AddWithValue("@code_da", dt.Rows(r_d).Item("code_da").ToString)
                            sqlc.Parameters.AddWithValue("@code_dy", dt.Rows(r_d).Item("code_dy").ToString)
                            sqlc.Parameters.AddWithValue("@v_shmali", v_ShMelli)
                            sqlc.Parameters.AddWithValue("@h_shmali", h_ShMelli)
                            sqlc.ExecuteNonQuery()
                        Else
                            Dim sqlc1 As New SqlCommand
                            sqlc1.Connection = ClsFunction.setcon()
                            ' Matches on year, code_2, the account codes and the entity codes but
                            ' not on code_1. It overwrites nomode and every offset pair with the
                            ' form's current values.
                            sqlc1.CommandText = " update moshakhasat_chek set " & "      v_shmali=@v_shmali,h_shmali=@h_shmali,nomode=@nomode,v_ch=@v_ch,h_ch=@h_ch,v_mab_a=@v_mab_a,h_mab_a=@h_mab_a,v_mab_h=@v_mab_h,h_mab_h=@h_mab_h,v_date_a=@v_date_a,h_date_a=@h_date_a,v_date_h=@v_date_h," _
& " h_date_h=@h_date_h,v_vagh=@v_vagh,h_vagh=@h_vagh " _
& " where code_g=@code_g and code_k=@code_k and code_2=@code_2 and code_t=@code_t and code_t2=@code_t2 and code_m=@code_m and code_t=@code_t and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                            sqlc1.CommandType = CommandType.Text
                            sqlc1.Parameters.AddWithValue("@v_shmali", v_ShMelli)
                            sqlc1.Parameters.AddWithValue("@h_shmali", h_ShMelli)
                            sqlc1.Parameters.AddWithValue("@nomode", Trim(ComboBox2.Text))
                            sqlc1.Parameters.AddWithValue("@v_ch", v_ch)
                            sqlc1.Parameters.AddWithValue("@h_ch", h_ch)
                            sqlc1.Parameters.AddWithValue("@v_mab_a", v_mab_nagde)
                            sqlc1.Parameters.AddWithValue("@h_mab_a", h_mab_nagde)
                            sqlc1.Parameters.AddWithValue("@v_mab_h", v_mab_h)
                            sqlc1.Parameters.AddWithValue("@h_mab_h", h_mab_h)
                            sqlc1.Parameters.AddWithValue("@v_date_a", v_date_a)
                            sqlc1.Parameters.AddWithValue("@h_date_a", h_date_a)
                            sqlc1.Parameters.AddWithValue("@v_date_h", v_date_h)
                            sqlc1.Parameters.AddWithValue("@h_date_h", h_date_h)
                            sqlc1.Parameters.AddWithValue("@v_vagh", v_vagh)
                            sqlc1.Parameters.AddWithValue("@h_vagh", h_vagh)
                            sqlc1.Parameters.AddWithValue("@code_g", code_g)
                            sqlc1.Parameters.AddWithValue("@code_t", code_t)
                            sqlc1.Parameters.AddWithValue("@code_t2", code_t2)
                            sqlc1.Parameters.AddWithValue("@code_m", code_m)
                            sqlc1.Parameters.AddWithValue("@code_k", code_k)
                            sqlc1.Parameters.AddWithValue("@code_2", Val(TextBox1.Text))
                            sqlc1.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            sqlc1.Parameters.AddWithValue("@code_a", dt.Rows(r_d).Item("code_a").ToString)
                            sqlc1.Parameters.AddWithValue("@code_sh", dt.Rows(r_d).Item("code_sh").ToString)
                            sqlc1.Parameters.AddWithValue("@code_b", dt.Rows(r_d).Item("code_b").ToString)
                            sqlc1.Parameters.AddWithValue("@code_da", dt.Rows(r_d).Item("code_da").ToString)
                            sqlc1.Parameters.AddWithValue("@code_dy", dt.Rows(r_d).Item("code_dy").ToString)
                            sqlc1.ExecuteNonQuery()
                        End If
                    End If
                Next
            End If
            ' Reached only after every entity in scope has been saved without error.
            print()

        Catch ex As Exception
            ' Shows a fixed message rather than ex.Message, so the actual cause of the failure is
            ' not displayed.
            Pmsgbox.ShowMessage(1, "لطفا مشخصات چک را صحیح وارد نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End Try
    End Sub

    ''' <summary>
    ''' Saving runs sabt, which prints once the rows are written.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Call sabt()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try


            ' NoeMali 3 opens a help page under the folder named by Form_Main_mali_a1.Helpe_Name;
            ' any other value opens a fixed page under helpSh. Errors from Process.Start, such as
            ' a missing file, are ignored.
            If set_narmafzar.NoeMali = 3 Then
                System.Diagnostics.Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page434.htm")


            Else
                System.Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files" & "\Page629.htm")
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds and prints one cheque from the sanad2 line selected in Form_sanad_ha1a's grid.
    ''' Everything before the inner Try is unguarded, so a grid with no current row, an empty query
    ''' result or a non-numeric amount raises to the caller.
    ''' </summary>
    Private Sub printnew1()



        Dim rptobj As CrystalDecisions.CrystalReports.Engine.ReportObject
        Dim report As New chek_malat_aslinew

        ' Only FieldObjects get the chosen font; TextObjects and all other objects keep the
        ' report's own fonts.
        For Each rptobj In report.ReportDefinition.ReportObjects
            If rptobj.GetType().Name.Equals("TextObject") Then

            Else

                If rptobj.GetType().Name.Equals("FieldObject") Then

                    If cc1.Text.Trim = "A1Tahoma" Then
                        CType(rptobj, CrystalDecisions.CrystalReports.Engine.FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 8))
                    ElseIf cc1.Text.Trim = "Titr" Then
                        CType(rptobj, CrystalDecisions.CrystalReports.Engine.FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 10))
                    End If
                End If
            End If
        Next
        ' Finds the line by financial year, the document number in Form_sanad_ha1a.TextBox1, the
        ' row number in column 18 of the current grid row and the current entity codes. Positional
        ' reads below depend on the column order: item 0 is mab_bas (the amount), 1 is dae_ch and
        ' 2 is vagh.
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim sadadMedat As String

        ' Amounts longer than three characters are split. Adad receives the leading part with its
        ' last three digits replaced by 000, and Three receives the last three digits. Example:
        ' 1250375 gives Adad("1250000") joined to Three("375"), and if Three returns blank only
        ' the Adad part is kept. Shorter amounts go straight to Three.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) = "" Then

                sadadMedat = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " ریال"

            Else
                sadadMedat = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " و " & Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)) & " ریال"

            End If

        Else
            sadadMedat = Three(Trim(dt.Rows(0).Item(0).ToString)) & " ریال"
        End If

        report.SetParameterValue("date_a", Trim(dt.Rows(0).Item(1).ToString))
        ' Commas are stripped, the value is converted to Decimal and regrouped, then framed by
        ' ###. Example: 1250375 becomes ###1,250,375###.
        report.SetParameterValue("mab_a", "###" & Format(CType(Replace(Trim(dt.Rows(0).Item(0).ToString), ",", ""), Decimal), "###,###,###,###,###,###,###,###") & "###")
        report.SetParameterValue("date_h", h_date)
        report.SetParameterValue("mab_h", "###" & sadadMedat)
        Dim shomaresheba As String
        shomaresheba = ""

        ' The payee text defaults to the vagh column. For the three listed organisation names with
        ' a non-blank ShomareSheba, it is replaced by a transfer instruction naming the account,
        ' payee, bank and description.
        shomaresheba = Trim(dt.Rows(0).Item(2).ToString) & "###"
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "سازمان نمونه یک" Or set_data.name_shercatAsli = "سازمان نمونه دو" Or set_data.name_shercatAsli = "سازمان نمونه سه") Then
            Dim ir As String = ""
            ' A 24-character account gets the IR country prefix, giving the full IBAN form; values
            ' of any other length are printed exactly as stored.
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                ir = "IR"

            End If
            shomaresheba = "خودتان جهت واریز بحساب شماره " & ir & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"

        End If
        report.SetParameterValue("vagh", shomaresheba)
        Try


            Dim nasme_moshtarekdate_a1, Namemahal_date_a2, Namemablagh_a1, nasme_moshtarekdate_h, nasme_moshtarekmablagh_h, NameVaghogher_h As String
            Dim leftMargin As Integer
            nasme_moshtarekdate_a1 = report.ReportDefinition.Sections(0).ReportObjects(0).Name
            nasme_moshtarekmablagh_h = report.ReportDefinition.Sections(0).ReportObjects(1).Name
            Namemahal_date_a2 = report.ReportDefinition.Sections(0).ReportObjects(5).Name
            Namemablagh_a1 = report.ReportDefinition.Sections(0).ReportObjects(3).Name
            NameVaghogher_h = report.ReportDefinition.Sections(0).ReportObjects(4).Name
            nasme_moshtarekdate_h = report.ReportDefinition.Sections(0).ReportObjects(2).Name
            ' Offsets are scaled by 566.82572 into the report's position units. The left margin is
            ' half of what remains after subtracting h_ch from 21. Example: h_ch = 17 gives Int(4
            ' * 566.82572 / 2) = 1133.
            leftMargin = Int((21 - Val(h_ch)) * 566.82572 / 2)
            report.ReportDefinition.Sections(0).ReportObjects(5).Left = Int(leftMargin)
            ' Object 5 ends at the margin plus h_mab_nagde, and its Top is moved a further 5 units
            ' up before scaling. Each Top is (v_ch minus the field's v_ offset) scaled, so larger
            ' v_ values sit higher. Example: v_ch = 8 and v_date_a = 6 put object 4 at Int(2 *
            ' 566.82572) = 1133.
            report.ReportDefinition.Sections(0).ReportObjects(5).Left = Int(leftMargin + Val(h_mab_nagde) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(5).Top = Int((v_ch - v_mab_nagde - 5) * 566.82572)
            ' Relies on the report's object order: index 4 is date_a, 3 is mab_h, 0 is vagh and 1
            ' is date_h. A section with fewer objects throws, and the Catch below reports it.
            report.ReportDefinition.Sections(0).ReportObjects(4).Left = Int(leftMargin + Val(h_date_a) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(4).Top = Int((v_ch - v_date_a) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(3).Left = Int(leftMargin + Val(h_mab_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(3).Top = Int((v_ch - v_mab_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(0).Left = Int(leftMargin + Val(h_vagh) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(0).Top = Int((v_ch - v_vagh) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(1).Left = Int(leftMargin + Val(h_date_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(1).Top = Int((v_ch - v_date_h) * 566.82572)
            Dim rightMOB As Integer
            rightMOB = Int(leftMargin + Val(h_date_h) * 566.82572)

            ' Any failure while placing objects or printing is caught and shown in a
            ' message.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.CrystalReportViewer1.PrintReport()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub


End Class
