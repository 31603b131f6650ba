' Sets up the accounting-document form when it loads. It reads the current user's permission rows
' from VorodAll into form flags and may clear code_m1 to code_m3 on unmatched sanad2 rows. For
' NoeMali 3 it runs a per-year count check against sharcat. It then loads per-office settings from
' samat into menu captions, the grid column layout and the copy flags. Last, it finds the first
' visible caller form in a fixed priority order, copies that form's document number into TextBox1,
' and for many callers highlights the grid rows tied to the caller's record and sets CheckBox1
' from the totals. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports System.Text
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports calriro.RFID
Imports calriro.RFID.Session
Imports System.Object

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Several checks close the form and return early. The check on set_Data.dtab calls Me.Close
    ''' without Exit Sub, so the rest of this handler still runs after it.
    ''' </summary>
    Private Sub Form_sanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' moshahedehame starts True and turns False only when the user has the matching permission
        ' row. barasi and tayid are only ever set True here, so any earlier True value stays.
        moshahedehame = True
        فیشحقوقToolStripMenuItem.Visible = True
        Dim dt_mohabodetayied As New DataTable
        ' A row comes back only when VorodAll holds an entry for this user's code with exactly
        ' this Sys, Menu, ZirMenu and Noe. The code treats the presence of any row as the
        ' permission being granted; the column values are not read.
        dt_mohabodetayied = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & set_Data.code & "' and Menu=N'ثبت اسناد'  and ZirMenu=N'سند حسابداری'  and Noe=N'مشاهده اطلاعات اختصاصی'  ", ClsFunction.DataType.DataTable)
        If dt_mohabodetayied.Rows.Count > 0 Then
            moshahedehame = False
        End If
        dt_mohabodetayied = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & set_Data.code & "' and Menu=N'ثبت اسناد'  and ZirMenu=N'سند حسابداری'  and Noe=N'بررسی'  ", ClsFunction.DataType.DataTable)
        If dt_mohabodetayied.Rows.Count > 0 Then
            barasi = True
        End If
        dt_mohabodetayied = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & set_Data.code & "' and Menu=N'ثبت اسناد'  and ZirMenu=N'سند حسابداری'  and Noe=N'تایید'  ", ClsFunction.DataType.DataTable)
        If dt_mohabodetayied.Rows.Count > 0 Then
            tayid = True
        End If
        ' For NoeMali 1, this clears code_m1, code_m2 and code_m3 to 0 on sanad2 rows with code_g
        ' other than 8 and code_m1 above 0. It does so only when no zirgroh_vabaste row matches on
        ' salmali, group, subgroup and all three codes. It runs before the TestShow check, so it
        ' executes even if the form closes right after.
        If set_narmafzar.NoeMali = 1 Then
            objDbfunctions.FunQry(" update           sanad2 set code_m1=0,code_m2=0,code_m3=0  WHERE        code_g<>8 and  code_m1>0  and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and sanad2.code_m1=code_m1   and sanad2.code_m2=code_m2   and sanad2.code_m3=code_m3 )  ", ClsFunction.DataType.DataTable)
        End If
        ' When TestShow refuses access, the form closes and every later step is skipped.
        If Not set_Data.TestShow("ثبت اسناد", "سند حسابداری") Then
            Me.Close()
            Exit Sub
        End If

        ' insertRowTest defaults to True and turns False only when TestDastrasiBedonpyam denies
        ' the row-creation right.
        insertRowTest = True
        If Not set_Data.TestDastrasiBedonpyam("ثبت اسناد", "سند حسابداری", "ایجاد سطر") Then
            insertRowTest = False
        End If
        NomayeshSotonNameHesabDarSanad = False
        If Not set_narmafzar.NoeMali = 5 Then
        End If
        ' Setting SelectedIndex to 0 throws if ComboBox1 has no items. Nothing here catches that,
        ' so the rest of the load would not run.
        ComboBox1.SelectedIndex = 0
        Dim dtsf As New DataTable
        Dim dts As New DataTable
        ' Only the second menu item depends on NoeMali. It is hidden for NoeMali 4, while the
        ' first item is made visible in both branches.
        If set_narmafzar.NoeMali = 4 Then
            سندهزینهToolStripMenuItem.Visible = True
            عطفToolStripMenuItem.Visible = False
        Else
            سندهزینهToolStripMenuItem.Visible = True
            عطفToolStripMenuItem.Visible = True
        End If
        ' The NoeMali 3 path puts name_dy into both titles, then checks the number of entities
        ' recorded for the current year against the count stored in sharcat.
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "سند حسابداری - دهیاری " + name_dy
            OfficeFormAdorner1.DocumentName = "                                                                                      سند حسابداری - دهیاری " + name_dy
            dts = objDbfunctions.FunQry("select sal,count from sharcat", ClsFunction.DataType.DataTable)
            If dts.Rows.Count < 0 Then
                pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینک با نمونه افزار تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Sub
            ElseIf dts.Rows.Count = 1 Then
                Try

                Catch ex As Exception

                End Try

            End If
            Dim dt As New DataTable
            ' This looks up the current fiscal year's start date for the logged-in office codes.
            ' saltarin keeps set_Data.salmali when no row is found. Otherwise it takes the first
            ' four characters of shoro, so "1402/01/01" gives "1402".
            dt = objDbfunctions.FunQry("select shoro,payan from sal_mali where code='" & Trim(set_Data.id_salmali) & "'   and code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "' ", ClsFunction.DataType.DataTable)
            Dim saltarin As String = set_Data.salmali
            If dt.Rows.Count > 0 Then
                saltarin = Mid(dt.Rows(0)(0).ToString.Trim, 1, 4)
            End If

            ' shoro and payan are compared as strings. This gives date order only because they are
            ' zero-padded yyyy/mm/dd text. With saltarin "1402", a year running from "1402/01/01"
            ' to "1402/12/29" matches.
            dtsf = objDbfunctions.FunQry("select shoro,payan from sal_mali where shoro>='" & Trim(saltarin) & "/01/01'  and   payan<='" & Trim(saltarin) & "/12/30'  and code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dtsf.Rows.Count > 0 Then
                Dim dt2 As New DataTable
                Dim SqlCmd_essential As New SqlClient.SqlCommand
                SqlCmd_essential.CommandType = CommandType.Text
                SqlCmd_essential.Connection = ClsFunction.setcon
                SqlCmd_essential.CommandText = "select sal,count from sharcat  where sal=@sal "
                ' The parameter value is the UTF-8 byte array of the encrypted four-character
                ' year. A sharcat row matches only if sal holds exactly those bytes.
                SqlCmd_essential.Parameters.AddWithValue("@sal", Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(Trim(dtsf.Rows(0)(0).ToString), 1, 4), "ENCRYPTION_KEY")))
                Dim DataAdapter_essential As New SqlClient.SqlDataAdapter
                DataAdapter_essential.SelectCommand = SqlCmd_essential
                DataAdapter_essential.Fill(dt2)
                ' When no sharcat row exists for the year, the user sees the error message and the
                ' form closes.
                If dt2.Rows.Count < 1 Then
                    pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینک با نمونه افزار تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.Close()
                    Exit Sub
                End If
                Try
                    ' The count column is decoded from UTF-8 bytes into the main form's t_d_s. If
                    ' the cell is not a byte array, the exception is swallowed and t_d_s keeps its
                    ' earlier text, which is then decrypted below.
                    Form_Main_mali_a1.t_d_s.Text = Encoding.UTF8.GetString(dt2.Rows(0)(1)).ToString

                Catch ex As Exception

                End Try
                Dim daramadi_dehyari = 0
                ' The decrypted text goes through Val, so non-numeric or empty text gives 0.
                daramadi_dehyari = Val(Encryptor.DecryptText(Trim(Form_Main_mali_a1.t_d_s.Text), "ENCRYPTION_KEY"))

                ' This counts every fiscal-year row whose shoro begins with the same year and
                ' whose code_dy belongs to a dehyari row with sabt=1.
                dtsf = objDbfunctions.FunQry("select shoro from sal_mali  where substring(shoro,1,4)='" & Mid(Trim(dtsf.Rows(0)(0).ToString), 1, 4) & "'  and code_dy in (select code_dy from dehyari where sabt=1) ", ClsFunction.DataType.DataTable)
                ' A limit of 0 turns the check off. With a limit of 5, six matching rows close the
                ' form, while five rows pass.
                If dtsf.Rows.Count > daramadi_dehyari And daramadi_dehyari > 0 Then
                    pmsgbox.ShowMessage(1, "تعداد دهیاری تعریف شده بیشتر از حد مجاز می باشد لطفا جهت بروز رسانی کدینک با نمونه افزار تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        Try
            ' The form closes when DastrasiKarbaranJadid is False and column 11 of the first dtab
            ' row is False. An exception, for example from a missing row or a DBNull value, is
            ' ignored and the form stays open.
            If Not DastrasiKarbaranJadid And set_Data.dtab.Rows(0)(11) = False Then Me.Close()
        Catch ex As Exception

        End Try
        Try
            Dim dt_Check_Saderat_taied_chek As New DataTable
            ' If any samat row for this office has NoeTayedChek='1', the menu shows the format 2
            ' caption; otherwise it shows format 1.
            dt_Check_Saderat_taied_chek = objDbfunctions.FunQry(" select * from samat where NoeTayedChek='1' and code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_Check_Saderat_taied_chek.Rows.Count < 1 Then
                تائیدیهچکToolStripMenuItem.Text = "تاییدیه چک فرمت 1"
            Else
                تائیدیهچکToolStripMenuItem.Text = "تاییدیه چک فرمت 2"
            End If
        Catch ex As Exception

        End Try
        Try
            ' Rows(0) throws when samat has no row for the office. The catch then skips the column
            ' layout, both caption choices and the menu visibility below, leaving their designer
            ' defaults.
            dtFormatSanadhazine = objDbfunctions.FunQry(" select FormatSanadhazine,FormaResidChek,ChapDarvaghSanadHazine,NomayeshSotonNameHesabDarSanad from samat where code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' When the name-column flag is set, column 3 is shown and column 4 shrinks from 400 to
            ' 200 to make room. When it is cleared, column 3 is hidden and column 4 takes the full
            ' 400.
            If dtFormatSanadhazine.Rows(0)("NomayeshSotonNameHesabDarSanad") = True Then
                NomayeshSotonNameHesabDarSanad = True
                DataGridView1.Columns(4).Width = 200
                DataGridView1.Columns(3).Visible = True
            Else
                DataGridView1.Columns(4).Width = 400
                NomayeshSotonNameHesabDarSanad = False
                DataGridView1.Columns(3).Visible = False
            End If
            ' FormatSanadhazine values 0 to 6 map to the format 1 to 7 captions. Any other value
            ' matches none of these lines and leaves the caption unchanged.
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 0 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 1"
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 1 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 2"
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 2 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 3"
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 3 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 4"
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 4 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 5"
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 5 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 6"
            If Val(dtFormatSanadhazine.Rows(0)(0).ToString) = 6 Then سندهزینهToolStripMenuItem.Text = "سند هزینه قطعی فرمت 7"

            ' FormaResidChek values 0 to 3 map to formats 1 to 4, and 4 gives "4_a5". Every other
            ' value, including negatives and non-numeric text (Val gives 0 only for text), falls
            ' to the last caption.
            If Val(dtFormatSanadhazine.Rows(0)(1).ToString) = 0 Then
                رسیدچکToolStripMenuItem.Text = "رسید چک فرمت 1"
            ElseIf Val(dtFormatSanadhazine.Rows(0)(1).ToString) = 1 Then
                رسیدچکToolStripMenuItem.Text = "رسید چک فرمت 2"
            ElseIf Val(dtFormatSanadhazine.Rows(0)(1).ToString) = 2 Then
                رسیدچکToolStripMenuItem.Text = "رسید چک فرمت 3"
            ElseIf Val(dtFormatSanadhazine.Rows(0)(1).ToString) = 3 Then
                رسیدچکToolStripMenuItem.Text = "رسید چک فرمت 4"
            ElseIf Val(dtFormatSanadhazine.Rows(0)(1).ToString) = 4 Then
                رسیدچکToolStripMenuItem.Text = "رسید چک فرمت 4_a5"
            Else
                رسیدچکToolStripMenuItem.Text = "رسید چک فرمت 5_a5"
            End If
            ' These two menu items are visible only when NoeMali is 3 or 5 and hidden for every
            ' other value.
            If Not set_narmafzar.NoeMali = 3 And Not set_narmafzar.NoeMali = 5 Then
                سندToolStripMenuItem.Visible = False
                صورتمجلسToolStripMenuItem.Visible = False
            Else
                سندToolStripMenuItem.Visible = True
                صورتمجلسToolStripMenuItem.Visible = True
            End If
        Catch ex As Exception

        End Try
        Try
            ' Any error from ChekShomareChek is ignored, and loading continues.
            ChekShomareChek()
        Catch ex As Exception

        End Try

        Dim dt_CopyToFactor_Haz As New DataTable
        Try
            '/'' شرح اسناد
            '-----------------------------------------------------------------------------------cheked Copy Shrah
            dt_CopyToFactor_Haz = objDbfunctions.FunQry(" select CopySharhKoli,CopyNameHesab,CopySharhAsRadifGabl from samat where  code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' With no samat row, all three copy flags become False. A DBNull cell instead throws
            ' into the catch, leaving the flags with whatever values they held before.
            If dt_CopyToFactor_Haz.Rows.Count > 0 Then
                CopySharhKoli = dt_CopyToFactor_Haz.Rows(0)(0)
                CopyNameHesab = dt_CopyToFactor_Haz.Rows(0)(1)
                CopySharhAsRadifGabl = dt_CopyToFactor_Haz.Rows(0)(2)
            Else
                CopySharhKoli = False
                CopyNameHesab = False
                CopySharhAsRadifGabl = False
            End If
        Catch ex As Exception

        End Try

        Dim id_salmali As Integer
        id_salmali = set_Data.id_salmali
        ' Both settings come from the same samat filter through two separate queries, each read as
        ' a Byte.
        sh = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "'", ClsFunction.DataType.Byte)
        NMVariz = objDbfunctions.FunQry("select NMVariz from samat where code_a='" & set_Data.code_a & "'  and code_sh='" & set_Data.code_sh & "' and code_b='" & set_Data.code_b & "' and code_da='" & set_Data.code_da & "' and code_dy='" & set_Data.code_dy & "'", ClsFunction.DataType.Byte)
        Dim shetx = TextBox1.Text
        noe = 0
        rid = -1
        rindex = -1
        mh = 0
        m_r = -2
        ListBox1.Items.Clear()
        ' The header fields are cleared and the grid unbound only when the form was not opened
        ' from Form_moro_asnad1. The date then defaults to set_Data.date_roze. For
        ' Form_moro_asnad1, the current contents are kept for db_show.
        If Not Form_moro_asnad1.Visible Then
            TextBox2.Text = set_Data.date_roze
            TextBox3.Clear()
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            DataGridView1.DataSource = Nothing
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox11.Clear()
            TextBoxX1.Clear()

        End If
        TextBox2.Focus()
        ' Each branch tests a caller form's visibility in turn, and the first visible one wins. If
        ' several caller forms are open at once, the order of these branches decides which
        ' document number is used.
        If Form_moro_asnad1.Visible Then
            ' For Form_moro_asnad1, db_show is called directly, and TextBox1 is not filled from
            ' the caller.
            db_show()
        ElseIf Form_Kh_AsnadDarjaryanVosol1.Visible Then
            TextBox1.Text = Trim(Form_Kh_AsnadDarjaryanVosol1.t4.Text)
        ElseIf Form_Budget_Mosavab1.Visible Then
            '----------------------------------------------------طراحی بودجه
            TextBox1.Text = Trim(Form_Budget_Mosavab1.t4.Text)
        ElseIf Form_bastan_hasabDeh.Visible Then
            TextBox1.Text = Trim(Form_bastan_hasabDeh.TextBoxX2.Text)
        ElseIf Form_bastan_hasabSh.Visible Then
            TextBox1.Text = Trim(Form_bastan_hasabSh.TextBoxX2.Text)
        ElseIf Form_bastan_hasabKh.Visible Then
            TextBox1.Text = Trim(Form_bastan_hasabKh.TextBoxX2.Text)
        ElseIf Form_bastan_hasabKhB.Visible Then
            TextBox1.Text = Trim(Form_bastan_hasabKhB.TextBoxX2.Text)
        ElseIf Form_Sanad_EkhtetamyDeh.Visible Then
            TextBox1.Text = Trim(Form_Sanad_EkhtetamyDeh.TextBoxX2.Text)
        ElseIf Form_Sanad_Ekhtetamy.Visible Then
            TextBox1.Text = Trim(Form_Sanad_Ekhtetamy.TextBoxX2.Text)
        ElseIf Form_sanad_aftatahe.Visible Then
            TextBox1.Text = Trim(Form_sanad_aftatahe.TextBoxX2.Text)
        ElseIf Form_control_asand.Visible Then
            Try
                ' Val keeps only the leading number, so a cell value "12" gives "12", while a
                ' missing current cell throws and leaves TextBox1 empty.
                TextBox1.Text = Val(Form_control_asand.DataGridView1.CurrentCell.Value.ToString)
            Catch ex As Exception
                TextBox1.Text = ""
            End Try


        ElseIf Form_Kh_AsnadVosola.Visible Then
            TextBox1.Text = Trim(Form_Kh_AsnadVosola.t4.Text)


        ElseIf Form_Kh_Darkhast1.Visible Then
            TextBox1.Text = Trim(Form_Kh_Darkhast1.t4.Text)


        ElseIf Form_Kh_Takhsis1.Visible Then
            TextBox1.Text = Trim(Form_Kh_Takhsis1.t4.Text)

        ElseIf Form_Kh_AsnadNekol.Visible Then
            TextBox1.Text = Trim(Form_Kh_AsnadNekol.t4.Text)
        ElseIf Form_Show_Daftare_EtebaratDeh.Visible Then
            ' Val turns the cell into a Double before it is assigned, so "0045" becomes "45".
            ' These three grid callers have no try block, so a missing current row throws out of
            ' the handler.
            TextBox1.Text = Val(Form_Show_Daftare_EtebaratDeh.DataGridView1.CurrentRow.Cells(1).Value.ToString)
        ElseIf Form_Show_Daftare_Etebarat.Visible Then
            TextBox1.Text = Val(Form_Show_Daftare_Etebarat.DataGridView1.CurrentRow.Cells(1).Value.ToString)
        ElseIf Form_Show_Daftare_Rozname.Visible Then
            TextBox1.Text = Val(Form_Show_Daftare_Rozname.DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Else
            ' Every remaining caller is checked inside this Else, which first clears TextBoxX1.
            TextBoxX1.Clear()
            If Form_yafte_sanad_kol.Visible Then
                TextBox1.Text = Trim(Form_yafte_sanad_kol.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            ElseIf Form_kartableKh.Visible Then
                TextBox1.Text = Trim(Form_kartableKh.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            ElseIf Form_yafte_sanad_kol.Visible Then
                TextBox1.Text = Val(Form_control_asand.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            ElseIf Form_Show_Dafater.Visible Then


                Try
                    ' Column 8 takes priority when it holds a positive number; otherwise column 0
                    ' is used. If reading column 8 throws, for example on a null value, the code
                    ' also falls back to column 0.
                    If Val(Form_Show_Dafater.DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 Then
                        TextBox1.Text = Val(Form_Show_Dafater.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Else
                        TextBox1.Text = Val(Form_Show_Dafater.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    End If
                Catch ex As Exception
                    TextBox1.Text = Val(Form_Show_Dafater.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End Try

            ElseIf Form_Show_Dafater_t.Visible Then

                Try

                    ' This follows the same rule as Form_Show_Dafater, but with column 9 as the
                    ' preferred source.
                    If Val(Form_Show_Dafater_t.DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 Then
                        TextBox1.Text = Val(Form_Show_Dafater_t.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Else
                        TextBox1.Text = Val(Form_Show_Dafater_t.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    End If
                Catch ex As Exception
                    TextBox1.Text = Val(Form_Show_Dafater_t.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End Try

            ElseIf Val(Form_show.shomare_sanad) > 0 Then
                TextBox1.Text = Val(Form_show.shomare_sanad)
            ElseIf set_Data.code_s > 0 Then
                TextBox1.Text = set_Data.code_s
            ElseIf Form_Morore_Daste_Cheka.Visible Then
                ' Column 13 of the caller's row supplies the document number. The row search below
                ' runs only when DataGridView1 already holds rows at this point.
                TextBox1.Text = Val(Form_Morore_Daste_Cheka.DataGridView1.CurrentRow.Cells(13).Value.ToString)
                If DataGridView1.Rows.Count > 0 Then

                    ' This makes the first row whose column 7 equals the caller's column 1 the
                    ' current row and selects it. Exit For stops at that first match, so later
                    ' duplicates are not selected.
                    For cur_r = 0 To DataGridView1.Rows.Count - 1
                        If Trim(DataGridView1.Rows(cur_r).Cells(7).Value.ToString) = Trim(Form_Morore_Daste_Cheka.DataGridView1.CurrentRow.Cells(1).Value.ToString) Then

                            DataGridView1.CurrentCell = DataGridView1.Rows(cur_r).Cells(0)
                            DataGridView1.CurrentRow.Selected = True

                            Exit For
                        End If
                    Next
                End If
            Else
                TextBoxX1.Clear()

                If Form_Kh_Daryaft2.Visible Then


                    ' The caller's t4 holds the document number. The loop selects every row whose
                    ' column 17 equals the caller's t1 and whose column 12 holds this branch's
                    ' type text, so more than one row can end up selected.
                    TextBox1.Text = CType(Form_Kh_Daryaft2.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_Daryaft2.t1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "دریافت" Then
                            DataGridView1.Rows(current_row).Selected = True
                        End If
                    Next
                    ' With more than two rows, the selection on the first cell is cleared so that
                    ' only the matched rows appear highlighted. With one or two rows, it stays
                    ' selected.
                    If DataGridView1.RowCount > 2 Then

                        DataGridView1.Rows(0).Cells(0).Selected = False
                    End If
                    ' CheckBox1 is checked only when TextBox11 is zero and both TextBox5 and
                    ' TextBox4 are non-zero. For example, 0, 500, 500 checks it, while 0, 0, 500
                    ' or 10, 500, 500 clears it.
                    If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                        CheckBox1.Checked = True
                    Else
                        CheckBox1.Checked = False
                    End If
                ElseIf Form_Kh_AsnadSarrsidShodeh1.Visible Then

                    TextBox1.Text = CType(Form_Kh_AsnadSarrsidShodeh1.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "دریافت" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    TextBox1.Text = CType(Form_Kh_Pardakht1.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_Pardakht1.t1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "دریافت" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    ' This caller supplies the number from t3 and does no row matching. Only the
                    ' first-cell deselection and the CheckBox1 rule apply.
                    TextBox1.Text = CType(Form_Kh_PardakhtAmaliyat.t3, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    If DataGridView1.RowCount > 2 Then

                        DataGridView1.Rows(0).Cells(0).Selected = False
                    End If
                    If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                        CheckBox1.Checked = True
                    Else
                        CheckBox1.Checked = False
                    End If
                ElseIf Form_sorataglam2.Visible Then

                    TextBox1.Text = CType(Form_sorataglam2.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_sorataglam2.TextBox1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "صورت اقلام" Then
                            DataGridView1.Rows(current_row).Selected = True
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
                ElseIf Form_DaramadTax.Visible Then

                    TextBox1.Text = CType(Form_DaramadTax.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_DaramadTax.TextBox1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "درآمد پایانه" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    TextBox1.Text = CType(Form_soratvazyat.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        ' This branch matches on columns 16 and 11, not the 17 and 12 used by the
                        ' other caller branches.
                        If Val(DataGridView1.Rows(current_row).Cells(16).Value.ToString) = Val(CType(Form_soratvazyat.TextBox1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(11).Value.ToString) = "صورت وضعيت" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    ' Both visibility and FrmName must match here. A visible Form_Kh_Daramad1
                    ' opened under another FrmName falls through to the later branches.
                    TextBox1.Text = CType(Form_Kh_Daramad1.t4, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_Daramad1.t1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "درآمد" Then
                            DataGridView1.Rows(current_row).Selected = True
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
                    TextBox1.Text = Form_Kh_Fish.TSanad.Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(Form_Kh_Fish.TSanad.Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "فیش" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    ' The number comes from column 4 of the caller's current GridEX row. Rows are
                    ' matched on its column 5, with the type text taken from its column 7 rather
                    ' than from a fixed string.
                    TextBox1.Text = Val(Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(4).Value.ToString)
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(5).Value.ToString) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(7).Value.ToString.Trim Then
                            DataGridView1.Rows(current_row).Selected = True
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
                ElseIf Form_Kh_Mororetebarat.Visible And FrmName = "Form_Kh_Mororetebarat" Then
                    ' The same Form_Kh_Mororetebarat grid serves two callers. FrmName
                    ' "Form_Kh_Mororetebarat" reads column 22, while "Form_Kh_Mororetebaratj"
                    ' reads column 0, and neither selects rows.
                    TextBox1.Text = Val(Form_Kh_Mororetebarat.GridEX1.CurrentRow.Cells(22).Value.ToString)
                    If DataGridView1.RowCount > 2 Then

                        DataGridView1.Rows(0).Cells(0).Selected = False
                    End If
                    If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                        CheckBox1.Checked = True
                    Else
                        CheckBox1.Checked = False
                    End If
                ElseIf Form_Kh_Mororetebarat.Visible And FrmName = "Form_Kh_Mororetebaratj" Then
                    TextBox1.Text = Val(Form_Kh_Mororetebarat.GridEX1.CurrentRow.Cells(0).Value.ToString)
                    If DataGridView1.RowCount > 2 Then

                        DataGridView1.Rows(0).Cells(0).Selected = False
                    End If
                    If Val(TextBox11.Text) = 0 And Not Val(TextBox5.Text) = 0 And Not Val(TextBox4.Text) = 0 Then
                        CheckBox1.Checked = True
                    Else
                        CheckBox1.Checked = False
                    End If



                ElseIf Form_Kh_moro_DaramadRiz.Visible And FrmName = "Form_Kh_moro_DaramadRiz" Then

                    TextBox1.Text = Val(Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(4).Value.ToString)
                    For current_row = 0 To DataGridView1.RowCount - 1
                        ' The type text compared with grid column 12 comes from column 0 of the
                        ' caller's current row.
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(5).Value.ToString) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(0).Value.ToString.Trim Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    TextBox1.Text = CType(Form_Kh_Nagd.t3, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        ' The type text here differs from the Vosol and Odat branches. The t1
                        ' value is compared with column 17 in the same way.
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_Nagd.t1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "نقد چک" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    TextBox1.Text = CType(Form_Kh_Vosol1.t3, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_Vosol1.t1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "وصول چک" Then
                            DataGridView1.Rows(current_row).Selected = True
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

                    TextBox1.Text = CType(Form_Kh_Odat.t3, DevComponents.DotNetBar.Controls.TextBoxX).Text
                    For current_row = 0 To DataGridView1.RowCount - 1
                        If Val(DataGridView1.Rows(current_row).Cells(17).Value.ToString) = Val(CType(Form_Kh_Odat.t1, DevComponents.DotNetBar.Controls.TextBoxX).Text) And Trim(DataGridView1.Rows(current_row).Cells(12).Value.ToString) = "عودت چک" Then
                            DataGridView1.Rows(current_row).Selected = True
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
                    Try
                        ' The document number is read from the current cell of whichever grid is
                        ' on the selected tab: index 0 uses DataGridView1, any other index uses
                        ' DataGridView11. Any error, such as a missing current cell, is ignored.
                        If Form_Kh_Daftar_As_Daryaftani.Visible Then
                            If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                                TextBox1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
                            Else
                                TextBox1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                    ' When the form has zero opacity at this point, it closes instead of staying
                    ' open.
                    If Me.Opacity = 0 Then Me.Close()
                End If
            End If
        End If
    End Sub

End Class
