' Runs when the form loads. It checks the user's rights, adjusts the Sanad1Del/Sanad2Del tables
' and, in NoeMali mode 3, compares the licensed count stored in sharcat with the number of
' registered dehyari fiscal-year rows, closing the form if a check fails. Per-organization
' settings are then read from samat (filtered by set_data.code_a, code_sh, code_b, code_da,
' code_dy) into form fields, and the working counters are reset. Last, TextBox1 receives a voucher
' number taken from whichever caller form is visible, tested in a fixed order. Option Compare Text
' makes every string = here case-insensitive, including the FrmName tests and row-type labels.
Option Compare Text
Imports System.Data.SqlClient
Imports Fensaro
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports DevComponents.Editors
Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree
Imports System.Text
Imports System.Security.Cryptography
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub Form_sanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' moshahedehame starts True and is cleared only when VorodAll holds at least one row for
        ' this user under the accounting system, the voucher-entry menu and the
        ' exclusive-information viewing type. One matching row is enough.
        moshahedehame = True
        Dim dtMoshahedeEmtyaz As New DataTable
        dtMoshahedeEmtyaz = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & set_data.code & "' and Menu=N'ثبت اسناد'  and ZirMenu=N'سند حسابداری'  and Noe=N'مشاهده اطلاعات اختصاصی'  ", ClsFunction.DataType.DataTable)
        If dtMoshahedeEmtyaz.Rows.Count > 0 Then
            moshahedehame = False
        End If
        ' In NoeMali mode 1, Sanad2Del rows with code_g other than 8 and a nonzero code_m1 have
        ' code_m1..code_m3 reset to 0 when zirgroh_vabaste has no row with the same salmali,
        ' group, subgroup and m1-m3 codes. This runs before the permission test, so it happens
        ' even when the form then closes.
        If set_narmafzar.NoeMali = 1 Then
            objDbfunctions.FunQry(" update           Sanad2Del set code_m1=0,code_m2=0,code_m3=0  WHERE        code_g<>8 and  code_m1>0  and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where Sanad2Del.salmali=salmali and Sanad2Del.code_goroh=code_groh and Sanad2Del.code_zirgoroh=code_m  and Sanad2Del.code_m1=code_m1   and Sanad2Del.code_m2=code_m2   and Sanad2Del.code_m3=code_m3 )  ", ClsFunction.DataType.DataTable)
        End If
        ' Without the view right, the form closes. Everything else sits in the Else branch, so no
        ' further setup runs.
        If Not set_data.TestShow("ثبت اسناد", "سند حسابداری") Then
            Me.Close()
        Else

            ' insertRowTest defaults to True and is cleared only when the create-row right check
            ' fails.
            Me.insertRowTest = True
            If Not set_data.TestDastrasiBedonpyam("ثبت اسناد", "سند حسابداری", "ایجاد سطر") Then
                Me.insertRowTest = False
            End If

            ' Reset here, then overridden from the samat setting further down if that row can be
            ' read.
            Me.NomayeshSotonNameHesabDarSanad = False
            ComboBox1.SelectedIndex = 0

            ' These schema statements run on every load. By SQL Server rules, the ADD succeeds
            ' only while SabtKonandeh does not exist yet, and the new column is filled with an
            ' empty string for existing rows.
            objDbfunctions.FunQry(" ALTER TABLE Sanad1Del  ALTER COLUMN   sharh  [nvarchar](500) ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" ALTER TABLE Sanad1Del  ADD SabtKonandeh  [nvarchar](50)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)

            Dim dtsal As New DataTable
            Dim dtcodingyeacc As New DataTable

            'a - ابتدا وضعیت کدینگ سال مالی چک می شود

            If set_narmafzar.NoeMali = 3 Then
                Me.Text = "سند حسابداری - دهیاری " & name_dy
                OfficeFormAdorner1.DocumentName = "                                                                                      سند حسابداری - دهیاری " & name_dy
                dtcodingyeacc = objDbfunctions.FunQry("select sal,count from sharcat", ClsFunction.DataType.DataTable)
                If dtcodingyeacc.Rows.Count < 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینک با شرکت پارس نمونه تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.Close()
                    Exit Sub
                End If

                ' The fiscal year defaults to set_data.salmali. When a sal_mali row matches
                ' id_salmali and the organization codes, the first four characters of its shoro
                ' text are used instead, since shoro is stored as a year-first date string.
                Dim dt As New DataTable
                Dim salmali As String
                dt = objDbfunctions.FunQry("select shoro,payan from sal_mali where code='" & Trim(id_salmali) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                salmali = set_data.salmali
                If dt.Rows.Count > 0 Then
                    salmali = Mid(dt.Rows(0).Item(0).ToString.Trim, 1, 4)

                End If

                ' Finds fiscal years that start and end within salmali, from /01/01 to /12/30. The
                ' dates are compared as text, so this only works while shoro and payan keep the
                ' zero-padded year/month/day form.
                dtsal = objDbfunctions.FunQry("select shoro,payan from sal_mali where shoro>='" & Trim(salmali) & "/01/01'  and   payan<='" & Trim(salmali) & "/12/30'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dtsal.Rows.Count > 0 Then
                    Dim dtco As New DataTable
                    ' Uses its own parameterized command because sharcat.sal holds the year
                    ' encrypted by Encryptor.EncryptText and stored as UTF-8 bytes. The lookup
                    ' must produce the same bytes from the four-digit year of the first dtsal row.
                    Dim codingyea As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand
                    codingyea.CommandType = CommandType.Text
                    codingyea.Connection = ClsFunction.setcon()
                    codingyea.CommandText = "select sal,count from sharcat  where sal=@sal "

                    codingyea.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(Trim(dtsal.Rows(0).Item(0).ToString), 1, 4), "ENCRYPTION_KEY_PLACEHOLDER")))

                    Dim daco As New SqlDataAdapter
                    daco.SelectCommand = codingyea
                    daco.Fill(dtco)

                    ' No licence row for this year closes the form. Exit Sub is needed because
                    ' Me.Close does not stop the rest of the Load handler from running.
                    If dtco.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینک با شرکت پارس نمونه تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Me.Close()
                        Exit Sub
                    End If
                    ' The count column holds UTF-8 bytes. They are decoded into the t_d_s text box
                    ' of the main form. If decoding fails, that box keeps its previous text and
                    ' the next step decrypts whatever is there.
                    Try
                        Form_Main_mali_a1.t_d_s.Text = System.Text.Encoding.UTF8.GetString(dtco.Rows(0).Item(1)).ToString
                    Catch ex As Exception

                    End Try
                    Dim sh_s_d As Integer = 0
                    ' Val turns the decrypted text into the permitted count. Non-numeric or empty
                    ' text gives 0.
                    sh_s_d = Val(Encryptor.DecryptText(Trim(Form_Main_mali_a1.t_d_s.Text), "ENCRYPTION_KEY_PLACEHOLDER"))

                    ' dtsal is reused to count sal_mali rows whose shoro year equals the checked
                    ' year and whose code_dy belongs to a dehyari with sabt=1. The organization
                    ' codes are not filtered here, so rows across all organizations are counted.
                    dtsal = objDbfunctions.FunQry("select shoro from sal_mali  where substring(shoro,1,4)='" & Mid(Trim(dtsal.Rows(0).Item(0).ToString), 1, 4) & "'  and code_dy in (select code_dy from dehyari where sabt=1) ", ClsFunction.DataType.DataTable)

                    ' The limit applies only when sh_s_d is positive. For example, a limit of 5
                    ' with 6 matching rows closes the form. A limit of 0, including an undecodable
                    ' value, skips the test.
                    If dtsal.Rows.Count > sh_s_d And sh_s_d > 0 Then
                        Pmsgbox.ShowMessage(1, "تعداد دهیاری تعریف شده بیشتر از حد مجاز می باشد لطفا جهت بروز رسانی کدینک با شرکت پارس نمونه تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Me.Close()
                        Exit Sub
                    End If
                End If


            End If
            Try
                ' The form closes when DastrasiKarbaranJadid is False and column 11 of the first
                ' set_data.dtab row is False. An exception, such as an empty dtab, is ignored and
                ' loading continues.
                If Not DastrasiKarbaranJadid And set_data.dtab.Rows(0).Item(11) = False Then
                    Me.Close()
                End If
            Catch ex As Exception

            End Try

            Try
                ' dtFormatSanadhazine stays on the form for other members. If samat has no row for
                ' the organization, Rows(0) throws, the Catch swallows it and the designer's
                ' column layout is kept.
                Me.dtFormatSanadhazine = objDbfunctions.FunQry(" select FormatSanadhazine,FormaResidChek,ChapDarvaghSanadHazine,NomayeshSotonNameHesabDarSanad from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                ' Both layouts keep columns 2 and 3 at 465 pixels combined: 215+250 when account
                ' names are shown, or 80+385 with the narrower dependent-code column.
                If Me.dtFormatSanadhazine.Rows(0).Item("NomayeshSotonNameHesabDarSanad") = True Then
                    Me.NomayeshSotonNameHesabDarSanad = True
                    Me.DataGridView1.Columns(2).Width = 215
                    Me.DataGridView1.Columns(3).Width = 250
                    Me.DataGridView1.Columns(2).HeaderText = "نام حساب"
                Else
                    Me.NomayeshSotonNameHesabDarSanad = False
                    Me.DataGridView1.Columns(2).Width = 80
                    Me.DataGridView1.Columns(3).Width = 385
                    Me.DataGridView1.Columns(2).HeaderText = "وابسته"
                End If
            Catch ex As Exception
            End Try

            Try
                ' Any error from ChekShomareChek is ignored so that loading can continue.
                Call ChekShomareChek()
            Catch ex As Exception
            End Try

            Dim DtKotrolSabteKhodkar1 As New DataTable
            Try
                ' The three copy options come from samat. When no row exists, they are all False.
                ' If reading a value throws, for example on a null column, the Catch leaves
                ' whatever values the fields already had.
                DtKotrolSabteKhodkar1 = objDbfunctions.FunQry(" select CopySharhKoli,CopyNameHesab,CopySharhAsRadifGabl from samat where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If DtKotrolSabteKhodkar1.Rows.Count > 0 Then
                    Me.CopySharhKoli = DtKotrolSabteKhodkar1.Rows(0).Item(0)
                    Me.CopyNameHesab = DtKotrolSabteKhodkar1.Rows(0).Item(1)
                    Me.CopySharhAsRadifGabl = DtKotrolSabteKhodkar1.Rows(0).Item(2)
                Else
                    Me.CopySharhKoli = False
                    Me.CopyNameHesab = False
                    Me.CopySharhAsRadifGabl = False
                End If
            Catch ex As Exception

            End Try

            Dim id_sal_mali As Integer
            id_sal_mali = id_salmali

            ' sh receives kotrol_sh_chek converted by FunQry to a Byte.
            Me.sh = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Byte)
            Dim shomare_Tarikh As String
            shomare_Tarikh = TextBox1.Text
            ' Working fields are set back to their starting values on every load: noe and mh to 0,
            ' j and k to -1, m_r to -2. A form instance that is opened again therefore starts from
            ' the same state.
            Me.noe = 0
            Me.j = -1
            Me.k = -1
            Me.mh = 0
            Me.m_r = -2
            ListBox1.Items.Clear()

            ' When the deleted-voucher browse form is not open, the entry fields and grid are
            ' cleared and the date is set to set_data.date_roze. When it is open, the fields are
            ' left for db_show to fill.
            If Not Form_moro_asnadDel.Visible Then

                TextBox2.Text = set_data.date_roze
                TextBox3.Clear()
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                Me.DataGridView1.DataSource = Nothing
                Me.TextBox4.Clear()
                Me.TextBox5.Clear()
                TextBox11.Clear()
                TextBoxX1.Clear()


            End If

            TextBox2.Focus()

            ' The first visible caller in this chain decides the voucher number. Forms earlier in
            ' the chain win when several are open.
            If Form_moro_asnadDel.Visible Then
                db_show()
            ElseIf Form_Kh_AsnadDarjaryanVosol1.Visible Then
                ' Each of these forms exposes the voucher number in a text box, which is copied
                ' after trimming.
                Me.TextBox1.Text = Trim(Form_Kh_AsnadDarjaryanVosol1.t4.Text)
            ElseIf Form_bastan_hasabDeh.Visible Then
                Me.TextBox1.Text = Trim(Form_bastan_hasabDeh.TextBoxX2.Text)
            ElseIf Form_bastan_hasabSh.Visible Then
                Me.TextBox1.Text = Trim(Form_bastan_hasabSh.TextBoxX2.Text)
            ElseIf Form_bastan_hasabKh.Visible Then
                Me.TextBox1.Text = Trim(Form_bastan_hasabKh.TextBoxX2.Text)
            ElseIf Form_bastan_hasabKhB.Visible Then
                Me.TextBox1.Text = Trim(Form_bastan_hasabKhB.TextBoxX2.Text)
            ElseIf Form_Sanad_EkhtetamyDeh.Visible Then
                Me.TextBox1.Text = Trim(Form_Sanad_EkhtetamyDeh.TextBoxX2.Text)
            ElseIf Form_Sanad_Ekhtetamy.Visible Then
                Me.TextBox1.Text = Trim(Form_Sanad_Ekhtetamy.TextBoxX2.Text)
            ElseIf Form_sanad_aftatahe.Visible Then
                Me.TextBox1.Text = Trim(Form_sanad_aftatahe.TextBoxX2.Text)
            ElseIf Form_control_asand.Visible Then
                ' If the control grid has no current cell, the exception is caught and TextBox1
                ' becomes empty.
                Try
                    Me.TextBox1.Text = Val(Form_control_asand.DataGridView1.CurrentCell.Value.ToString)
                Catch ex As Exception
                    Me.TextBox1.Text = ""
                End Try
            ElseIf Form_Show_Daftare_EtebaratDeh.Visible Then
                ' These ledger views keep the voucher number in cell 1 or cell 0 of their current
                ' row. Val drops any non-numeric tail.
                Me.TextBox1.Text = Val(Form_Show_Daftare_EtebaratDeh.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            ElseIf Form_Show_Daftare_Etebarat.Visible Then

                Me.TextBox1.Text = Val(Form_Show_Daftare_Etebarat.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            ElseIf Form_Show_Daftare_Rozname.Visible Then

                Me.TextBox1.Text = Val(Form_Show_Daftare_Rozname.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Else
                ' In this branch TextBoxX1 is cleared before a voucher number is looked for among
                ' the remaining sources.
                Me.TextBoxX1.Clear()
                If Form_yafte_sanad_kol.Visible Then
                    ' The voucher-search result grid keeps the number in cell 0 of its current
                    ' row.
                    Me.TextBox1.Text = Trim(Form_yafte_sanad_kol.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ElseIf Form_yafte_sanad_kol.Visible Then
                    Me.TextBox1.Text = Val(Form_control_asand.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ElseIf Form_Show_Dafater.Visible Then
                    Me.TextBox1.Text = Val(Form_Show_Dafater.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ElseIf Form_Show_Dafater_t.Visible Then
                    Me.TextBox1.Text = Val(Form_Show_Dafater_t.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                ElseIf Val(Form_show.shomare_sanad) > 0 Then
                    Me.TextBox1.Text = Val(Form_show.shomare_sanad)
                ElseIf set_data.code_s > 0 Then
                    Me.TextBox1.Text = set_data.code_s

                ElseIf Form_Morore_Daste_Cheka.Visible Then
                    ' The cheque-batch review grid gives the voucher number in cell 13. The loop
                    ' then selects the first row of this grid whose cell 6 equals cell 1 of the
                    ' review grid's current row, and stops there.
                    Me.TextBox1.Text = Val(Form_Morore_Daste_Cheka.DataGridView1.CurrentRow.Cells(13).Value.ToString)

                    If DataGridView1.Rows.Count > 0 Then
                        For j As Integer = 0 To DataGridView1.Rows.Count - 1
                            If Trim(DataGridView1.Rows(j).Cells(6).Value.ToString) = Trim(Form_Morore_Daste_Cheka.DataGridView1.CurrentRow.Cells(1).Value.ToString) Then

                                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(j).Cells(0)
                                Me.DataGridView1.CurrentRow.Selected = True
                                Exit For
                            End If
                        Next
                    End If
                Else
                    TextBoxX1.Clear()

                    ' For caller forms of this kind, the voucher number is copied first. Every row
                    ' whose cell 16 matches the caller's item number and whose cell 11 holds the
                    ' expected operation label is then selected. Several rows can end up selected.
                    If Form_Kh_Daryaft2.Visible Then
                        Me.TextBox1.Text = Form_Kh_Daryaft2.t4.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Daryaft2.t1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "دریافت" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        ' With more than two rows, the default selection on the first cell is
                        ' cleared, so only the matched rows remain highlighted.
                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        ' CheckBox1 is checked only when TextBox11 is zero and both TextBox4 and
                        ' TextBox5 are nonzero. For example, 0, 500, 500 checks it, while 0, 0,
                        ' 500 leaves it unchecked.
                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_AsnadSarrsidShodeh1.Visible Then
                        ' Same pattern as above, except the matching item number comes from
                        ' TextBoxX1 of the matured-documents form.
                        Me.TextBox1.Text = Form_Kh_AsnadSarrsidShodeh1.t4.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "دریافت" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_Pardakht1.Visible Then
                        ' Same pattern for the payment form, which matches on t1 and the same
                        ' label as the receipt form.
                        Me.TextBox1.Text = Form_Kh_Pardakht1.t4.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Pardakht1.t1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "دریافت" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_PardakhtAmaliyat.Visible Then
                        ' For this caller only the voucher number (from t3) is taken. No rows are
                        ' matched or selected.
                        Me.TextBox1.Text = Form_Kh_PardakhtAmaliyat.t3.Text
                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_sorataglam2.Visible Then
                        ' Rows are matched on the form's TextBox1 and the item-list label.
                        Me.TextBox1.Text = Form_sorataglam2.t4.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_sorataglam2.TextBox1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "صورت اقلام" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_soratvazyat.Visible Then
                        ' The label is compared character by character. Option Compare Text
                        ' ignores case only, so the stored text must use the same letter forms as
                        ' this literal.
                        Me.TextBox1.Text = Form_soratvazyat.t4.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_soratvazyat.TextBox1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "صورت وضعيت" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If

                    ElseIf Form_Kh_Daramad1.Visible And FrmName = "Form_Kh_Daramad" Then
                        Me.TextBox1.Text = Form_Kh_Daramad1.t4.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Daramad1.t1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "درآمد" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_Fish.Visible And FrmName = "Form_Kh_Fish" Then
                        ' TSanad serves both as the voucher number and as the key for matching
                        ' rows.
                        Me.TextBox1.Text = Form_Kh_Fish.TSanad.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Fish.TSanad.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "فیش" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If

                    ElseIf Form_Kh_moro_Daramad1.Visible And FrmName = "Form_Kh_moro_Daramad" Then
                        ' The voucher number comes from cell 4 of the GridEX current row. The
                        ' row-type label to match comes from cell 6 of that same row, not from a
                        ' fixed literal.
                        Me.TextBox1.Text = Val(Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(4).Value.ToString)
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(4).Value.ToString) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(6).Value.ToString.Trim Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_moro_DaramadRiz.Visible And FrmName = "Form_Kh_moro_DaramadRiz" Then
                        ' The detailed view also takes the number from cell 4, but reads the label
                        ' from cell 0.
                        Me.TextBox1.Text = Val(Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(4).Value.ToString)
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(4).Value.ToString) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(0).Value.ToString.Trim Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_Nagd.Visible Then
                        ' The cheque forms below take the voucher number from t3 and match rows on
                        ' t1 with their own operation label.
                        Me.TextBox1.Text = Form_Kh_Nagd.t3.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Nagd.t1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "نقد چک" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_Vosol1.Visible Then
                        Me.TextBox1.Text = Form_Kh_Vosol1.t3.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Vosol1.t1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "وصول چک" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    ElseIf Form_Kh_Odat.Visible Then
                        Me.TextBox1.Text = Form_Kh_Odat.t3.Text
                        Dim k As Integer = 0

                        For k = 0 To DataGridView1.RowCount - 1
                            If Val(DataGridView1.Rows(k).Cells(16).Value.ToString) = Val(Form_Kh_Odat.t1.Text) And Trim(DataGridView1.Rows(k).Cells(11).Value.ToString) = "عودت چک" Then
                                DataGridView1.Rows(k).Selected = True
                            End If
                        Next

                        If DataGridView1.RowCount > 2 Then
                            DataGridView1.Rows(0).Cells(0).Selected = False
                        End If

                        If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                            CheckBox1.Checked = True
                        Else
                            CheckBox1.Checked = False
                        End If
                    Else
                        ' In the receivables ledger, the current cell of DataGridView1 is read on
                        ' tab 0 and that of DataGridView11 on any other tab. Errors, such as
                        ' having no current cell, are ignored.
                        Try
                            If Form_Kh_Daftar_As_Daryaftani.Visible Then
                                If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                                    Me.TextBox1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
                                Else
                                    Me.TextBox1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                        ' A form that was loaded at zero opacity and found no voucher source is
                        ' closed rather than left open but invisible.
                        If Me.Opacity = 0.0 Then
                            Me.Close()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

End Class
