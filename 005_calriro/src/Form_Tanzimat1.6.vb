' Saves this form's settings to SQL Server. Most control handlers write a single column of the
' samat row picked by the five set_data key codes, each time that control changes. Button4 asks
' for a Yes/No confirmation and then writes every setting to all rows of samat, to the sal_mali
' row of the current fiscal year and to Soft_Version. All the row-scoped updates share
' AddSamatKeyParameters, so their WHERE clauses and its parameter names must stay in step. Some
' saves also refresh in-memory state (set_data.Chdastachek, TagsimArgam, ArgaBe) so later code
' sees the new choice without reading it back. Option Compare Text makes the = string comparisons
' that match combo box text textual rather than binary.
Option Compare Text

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    Private Sub AddSamatKeyParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    ''' <summary>
    ''' Click drives the save rather than CheckedChanged, so the value is written when the user
    ''' clicks and not when code assigns Checked. A CheckBox has already toggled Checked by the time
    ''' Click is raised, so the new state is the one stored.
    ''' </summary>
    Private Sub CheckBox9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.Click

        Dim cmdup As New SqlCommand

        ' The command runs on whatever setcon returns without opening it first, and
        ' ExecuteNonQuery needs an open connection, so setcon has to hand back one that is already
        ' open.
        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set ControlDateSanad=@ControlDateSanad" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

        cmdup.Parameters.AddWithValue("@ControlDateSanad", CheckBox9.Checked)
        ' The key parameters confine the update to the samat row of the current set_data codes;
        ' Button4 is the path that writes to every row.
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when code fills the list or sets the index, so those changes
    ''' are saved too. When the selection is cleared, the index stored is -1.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        Dim cmdup As New SqlCommand

        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set BabatDastorpardakht=@BabatDastorpardakht" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

        cmdup.Parameters.AddWithValue("@BabatDastorpardakht", ComboBox12.SelectedIndex)
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Applies every setting on the form at once. None of the samat updates here has a WHERE
    ''' clause, so each one overwrites that column in every samat row, not only the current key's
    ''' row. The commands run one after another and none of them is caught, so an exception stops
    ''' the remaining updates and the closing message.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Only a No answer returns before anything is written; any other result goes ahead with
        ' all the updates.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید تنظیمات فوق در همه دهیاریها اعمال شود", "پیغام", _
                             Windows.Forms.MessageBoxButtons.YesNo, _
                             Windows.Forms.MessageBoxIcon.Question, _
                             System.Windows.Forms.MessageBoxDefaultButton.Button1, _
                              Windows.Forms.MessageBoxOptions.RightAlign, _
                              MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then

            Exit Sub
        End If


        Dim cmdup As New SqlCommand
        cmdup.Connection = ClsFunction.setcon()
        ' This update has no WHERE clause, so every samat row gets the same kotrol_sh_chek value;
        ' the same applies to each samat update below.
        cmdup.CommandText = " update samat set kotrol_sh_chek=@kotrol_sh_chek "
        cmdup.Parameters.AddWithValue("@kotrol_sh_chek", CheckBox1.Checked)
        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()
        ' Keeps the in-memory flag equal to the value just saved, so code that reads set_data sees
        ' the change without reloading.
        If CheckBox1.Checked = True Then set_data.Chdastachek = True _
                                           Else set_data.Chdastachek = False

        cmdup = New SqlCommand
        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set EmzaSanad=@EmzaSanad  "
        cmdup.Parameters.AddWithValue("@EmzaSanad", ch5.Checked)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()

        cmdup = New SqlCommand
        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set TakrarArtiklSanad=@TakrarArtiklSanad "
        cmdup.Parameters.AddWithValue("@TakrarArtiklSanad", c6.Checked)
        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()

        ' C11 and C12 are made exclusive before they are saved. If both are checked, C12 is
        ' cleared here, the pair is written as True/False, and the later If at C12 then finds it
        ' False and changes nothing.
        If C11.Checked = True Then C12.Checked = False

        Dim cmdup2 As New SqlCommand

        cmdup2.Connection = ClsFunction.setcon()
        cmdup2.CommandText = " update samat set CopySharhKoli=@CopySharhKoli,CopyNameHesab=@CopyNameHesab "
        cmdup2.Parameters.AddWithValue("@CopySharhKoli", C11.Checked)
        cmdup2.Parameters.AddWithValue("@CopyNameHesab", C12.Checked)
        cmdup2.CommandType = CommandType.Text
        cmdup2.ExecuteNonQuery()


        ' This point is reached with C12 still checked only if C11 was unchecked, in which case
        ' clearing C11 changes nothing. The second update then writes the same pair again.
        If C12.Checked = True Then C11.Checked = False

        Dim cmdupn3 As New SqlCommand

        cmdupn3.Connection = ClsFunction.setcon()
        cmdupn3.CommandText = " update samat set CopySharhKoli=@CopySharhKoli,CopyNameHesab=@CopyNameHesab  "
        cmdupn3.Parameters.AddWithValue("@CopySharhKoli", C11.Checked)
        cmdupn3.Parameters.AddWithValue("@CopyNameHesab", C12.Checked)
        cmdupn3.CommandType = CommandType.Text
        cmdupn3.ExecuteNonQuery()


        Dim cmdupn7 As New SqlCommand

        cmdupn7.Connection = ClsFunction.setcon()
        cmdupn7.CommandText = " update samat set KontrolSabtDaramadha=@KontrolSabtDaramadha  "
        cmdupn7.Parameters.AddWithValue("@KontrolSabtDaramadha", c7.Checked)
        cmdupn7.CommandType = CommandType.Text
        cmdupn7.ExecuteNonQuery()

        Dim cmd11 As New SqlCommand

        cmd11.Connection = ClsFunction.setcon()
        cmd11.CommandText = " update samat set PishnahadDarvagh=@PishnahadDarvagh  "
        cmd11.Parameters.AddWithValue("@PishnahadDarvagh", CheckBox4.Checked)
        cmd11.CommandType = CommandType.Text
        cmd11.ExecuteNonQuery()

        Dim cmdpakup As New SqlCommand

        cmdpakup.Connection = ClsFunction.setcon()
        cmdpakup.CommandText = " update samat set PakupVaSanad=@PakupVaSanad  "
        cmdpakup.Parameters.AddWithValue("@PakupVaSanad", CheckBox8.Checked)
        cmdpakup.CommandType = CommandType.Text
        cmdpakup.ExecuteNonQuery()

        Dim cmdup1 As New SqlCommand

        cmdup1.Connection = ClsFunction.setcon()
        cmdup1.CommandText = " update samat set ControlDateSanad=@ControlDateSanad  "
        cmdup1.Parameters.AddWithValue("@ControlDateSanad", CheckBox9.Checked)

        cmdup1.CommandType = CommandType.Text
        cmdup1.ExecuteNonQuery()

        Dim cmdup4 As New SqlCommand

        cmdup4.Connection = ClsFunction.setcon()
        cmdup4.CommandText = " update samat set FormaResidChek=@FormaResidChek  "
        ' FormaResidChek, like most combo settings below, stores the raw SelectedIndex: 0-based,
        ' or -1 when nothing is selected.
        cmdup4.Parameters.AddWithValue("@FormaResidChek", ComboBox10.SelectedIndex)
        cmdup4.CommandType = CommandType.Text
        cmdup4.ExecuteNonQuery()

        Dim cmdup11 As New SqlCommand
        cmdup11.Connection = ClsFunction.setcon()
        cmdup11.CommandText = " update samat set BabatDastorpardakht=@BabatDastorpardakht "
        cmdup11.Parameters.AddWithValue("@BabatDastorpardakht", ComboBox12.SelectedIndex)
        cmdup11.CommandType = CommandType.Text
        cmdup11.ExecuteNonQuery()

        '-------------------------TabileArgam ---------------------
        Dim cmd As New SqlCommand

        cmd.Connection = ClsFunction.setcon()
        ' The row is chosen by the current fiscal year id, so only that sal_mali row changes.
        ' TabileArgamBeMelion stores the raw ComboBox9 index.
        cmd.CommandText = " update sal_mali set TabileArgamBeMelion=@TabileArgamBeMelion" _
                          & " where   code=@code     "
        cmd.Parameters.AddWithValue("@TabileArgamBeMelion", ComboBox9.SelectedIndex)
        cmd.Parameters.AddWithValue("@code", If(CStr(set_data.id_salmali), ""))
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()
        ' The three Ifs map the index to the session values: index 0 gives TagsimArgam 1000, index
        ' 1 gives 1000000 and index 2 gives 1, each with its matching ArgaBe caption. For any
        ' other index, such as -1, both keep whatever they held before.
        If ComboBox9.SelectedIndex = 0 Then
            TagsimArgam = 1000
            ArgaBe = "(ارقام به هزار ریال)"
        End If
        If ComboBox9.SelectedIndex = 1 Then
            TagsimArgam = 1000000
            ArgaBe = "(ارقام به میلیون ریال)"
        End If

        If ComboBox9.SelectedIndex = 2 Then
            TagsimArgam = 1
            ArgaBe = "(ارقام به ریال)"
        End If

        Dim cmd1 As New SqlCommand
        cmd1.Connection = ClsFunction.setcon()
        cmd1.CommandText = " update samat set kontrol_boje=@kontrol_boje "
        Dim matn_kontrol_boje As String
        Dim chk1 As Integer
        ' Unlike the index-based settings, kontrol_boje is derived from the trimmed text. A match
        ' with item 0, 1 or 2 gives 1, 2 or 3, and anything else gives 0. For example, text equal
        ' to Items(1) stores 2. Reading Items(0) to Items(2) requires the list to hold at least
        ' three items.
        matn_kontrol_boje = Trim(ComboBox1.Text)
        If matn_kontrol_boje = Trim(CStr(ComboBox1.Items(0))) Then
            chk1 = 1
        Else
            If matn_kontrol_boje = Trim(CStr(ComboBox1.Items(1))) Then
                chk1 = 2
            Else
                If matn_kontrol_boje = Trim(CStr(ComboBox1.Items(2))) Then
                    chk1 = 3

                Else
                    chk1 = 0
                End If
            End If
        End If

        cmd1.Parameters.AddWithValue("@kontrol_boje", chk1)
        cmd1.CommandType = CommandType.Text
        cmd1.ExecuteNonQuery()
        Dim cmd2 As New SqlCommand
        cmd2.Connection = ClsFunction.setcon()
        cmd2.CommandText = " update samat set kotrol_sh_fish=@kotrol_sh_fish  "
        Dim matn_sh_fish As String
        Dim chk2 As Integer
        ' Same text-to-code mapping as kontrol_boje: a match with item 0, 1 or 2 gives 1, 2 or 3,
        ' and no match gives 0.
        matn_sh_fish = Trim(ComboBox2.Text)
        If matn_sh_fish = Trim(CStr(ComboBox2.Items(0))) Then
            chk2 = 1
        Else
            If matn_sh_fish = Trim(CStr(ComboBox2.Items(1))) Then
                chk2 = 2
            Else
                If matn_sh_fish = Trim(CStr(ComboBox2.Items(2))) Then
                    chk2 = 3

                Else
                    chk2 = 0
                End If
            End If
        End If
        cmd2.Parameters.AddWithValue("@kotrol_sh_fish", chk2)

        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()

        Dim cmd3 As New SqlCommand
        cmd3.Connection = ClsFunction.setcon()
        cmd3.CommandText = " update samat set FormatSanadhazine=@FormatSanadhazine  "
        ' FormatSanadhazine, NoeChapFish and sabtdaramad below store SelectedIndex directly, with
        ' no +1 shift and no text matching.
        cmd3.Parameters.AddWithValue("@FormatSanadhazine", ComboBox6.SelectedIndex)
        cmd3.CommandType = CommandType.Text
        cmd3.ExecuteNonQuery()

        Dim cmd4 As New SqlCommand
        cmd4.Connection = ClsFunction.setcon()
        cmd4.CommandText = " update samat set NoeChapFish=@NoeChapFish "
        cmd4.Parameters.AddWithValue("@NoeChapFish", C10.SelectedIndex)

        cmd4.CommandType = CommandType.Text
        cmd4.ExecuteNonQuery()

        Dim cmd5 As New SqlCommand
        cmd5.Connection = ClsFunction.setcon()
        cmd5.CommandText = " update samat set sabtdaramad=@sabtdaramad  "
        cmd5.Parameters.AddWithValue("@sabtdaramad", ComboBox11.SelectedIndex)
        cmd5.CommandType = CommandType.Text
        cmd5.ExecuteNonQuery()

        Dim cmd6 As New SqlCommand
        cmd6.Connection = ClsFunction.setcon()
        cmd6.CommandText = " update samat set chap=@chap "
        Dim matn_chap As String
        Dim chk4 As Integer
        ' The chap code follows the same 1, 2, 3 or 0 mapping, here from ComboBox13's trimmed text
        ' against its first three items.
        matn_chap = Trim(ComboBox13.Text)
        If matn_chap = Trim(CStr(ComboBox13.Items(0))) Then
            chk4 = 1
        Else
            If matn_chap = Trim(CStr(ComboBox13.Items(1))) Then
                chk4 = 2
            Else
                If matn_chap = Trim(CStr(ComboBox13.Items(2))) Then
                    chk4 = 3

                Else
                    chk4 = 0
                End If
            End If
        End If

        cmd6.Parameters.AddWithValue("@chap", chk4)
        cmd6.CommandType = CommandType.Text
        ' Any failure of this one update is passed on, so the remaining updates do not run.
        Try
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try

        Dim cmd7 As New SqlCommand
        cmd7.Connection = ClsFunction.setcon()
        cmd7.CommandText = " update samat set NoeChepSanad=@NoeChepSanad "
        cmd7.Parameters.AddWithValue("@NoeChepSanad", ComboBox7.SelectedIndex)
        cmd7.CommandType = CommandType.Text
        cmd7.ExecuteNonQuery()

        Dim cmd8 As New SqlCommand
        cmd8.Connection = ClsFunction.setcon()
        cmd8.CommandText = " update samat set new_sanad=@new_sanad "
        ' The checkbox settings from here on are written as Boolean parameters, one column per
        ' command, in the same unconditional all-rows form.
        cmd8.Parameters.AddWithValue("@new_sanad", CheckBox2.Checked)
        cmd8.CommandType = CommandType.Text
        cmd8.ExecuteNonQuery()

        Dim cmd9 As New SqlCommand
        cmd9.Connection = ClsFunction.setcon()
        cmd9.CommandText = " update samat set SabtSortAglam=@SabtSortAglam "
        cmd9.Parameters.AddWithValue("@SabtSortAglam", CheckBox10.Checked)
        cmd9.CommandType = CommandType.Text
        cmd9.ExecuteNonQuery()

        Dim cmd02 As New SqlCommand
        cmd02.Connection = ClsFunction.setcon()
        cmd02.CommandText = " update samat set NoeDarvaghChek=@NoeDarvaghChek "
        cmd02.Parameters.AddWithValue("@NoeDarvaghChek", ComboBox14.SelectedIndex)
        cmd02.CommandType = CommandType.Text
        cmd02.ExecuteNonQuery()

        Dim cmd03 As New SqlCommand
        cmd03.Connection = ClsFunction.setcon()
        cmd03.CommandText = " update samat set NoeTayedChek=@NoeTayedChek "
        cmd03.Parameters.AddWithValue("@NoeTayedChek", ComboBox15.SelectedIndex)
        cmd03.CommandType = CommandType.Text
        cmd03.ExecuteNonQuery()

        Dim cmds11 As New SqlCommand
        cmds11.Connection = ClsFunction.setcon()
        cmds11.CommandText = " update samat set showMarkazHazineh=@showMarkazHazineh  "
        cmds11.Parameters.AddWithValue("@showMarkazHazineh", CheckBox11.Checked)
        cmds11.CommandType = CommandType.Text
        cmds11.ExecuteNonQuery()

        Dim cmd003 As New SqlCommand
        cmd003.Connection = ClsFunction.setcon()
        cmd003.CommandText = " update samat set ChapDarvaghSanadHazine=@ChapDarvaghSanadHazine "
        cmd003.Parameters.AddWithValue("@ChapDarvaghSanadHazine", CheckBox12.Checked)
        cmd003.CommandType = CommandType.Text
        cmd003.ExecuteNonQuery()

        Dim cmdsom As New SqlCommand
        cmdsom.Connection = ClsFunction.setcon()
        cmdsom.CommandText = " update samat set CopySharhAsRadifGabl=@CopySharhAsRadifGabl "
        cmdsom.Parameters.AddWithValue("@CopySharhAsRadifGabl", CheckBox15.Checked)
        cmdsom.CommandType = CommandType.Text
        cmdsom.ExecuteNonQuery()

        Dim cmdchapsh As New SqlCommand
        cmdchapsh.Connection = ClsFunction.setcon()
        cmdchapsh.CommandText = " update samat set NomayeshShomareSanadDarChap=@NomayeshShomareSanadDarChap "
        cmdchapsh.Parameters.AddWithValue("@NomayeshShomareSanadDarChap", CheckBox16.Checked)
        cmdchapsh.CommandType = CommandType.Text
        cmdchapsh.ExecuteNonQuery()

        Dim cmdKSt As New SqlCommand
        cmdKSt.Connection = ClsFunction.setcon()
        cmdKSt.CommandText = " update samat set NomayeshSotonNameHesabDarSanad=@NomayeshSotonNameHesabDarSanad "
        cmdKSt.Parameters.AddWithValue("@NomayeshSotonNameHesabDarSanad", CheckBox17.Checked)
        cmdKSt.CommandType = CommandType.Text
        cmdKSt.ExecuteNonQuery()

        Dim cmdKSt1 As New SqlCommand
        cmdKSt1.Connection = ClsFunction.setcon()
        ' This is the only update on the Soft_Version table. It has no WHERE clause either, so
        ' every row there receives CheckBox19's state.
        cmdKSt1.CommandText = " update Soft_Version set DateDarGozaresh=@DateDarGozaresh "
        cmdKSt1.Parameters.AddWithValue("@DateDarGozaresh", CheckBox19.Checked)
        cmdKSt1.CommandType = CommandType.Text
        cmdKSt1.ExecuteNonQuery()

        Dim cmdup21 As New SqlCommand
        cmdup21.Connection = ClsFunction.setcon()
        cmdup21.CommandText = " update samat set  formatjadisabtbodjeOmrani=@formatjadisabtbodjeOmrani   "
        cmdup21.Parameters.AddWithValue("@formatjadisabtbodjeOmrani", CheckBox20.Checked)
        cmdup21.CommandType = CommandType.Text
        cmdup21.ExecuteNonQuery()

        Dim cm As New SqlCommand
        cm.Connection = ClsFunction.setcon()
        cm.CommandText = " update samat set formatgabzanbar=@formatgabzanbar "
        ' formatgabzanbar, formatsoratmajles and the two request formats further down also store
        ' raw indexes, so -1 is saved when their combo has no selection.
        cm.Parameters.AddWithValue("@formatgabzanbar", ComboBox17.SelectedIndex)
        cm.CommandType = CommandType.Text
        cm.ExecuteNonQuery()

        Dim cmsoratmajles As New SqlCommand
        cmsoratmajles.Connection = ClsFunction.setcon()
        cmsoratmajles.CommandText = " update samat set formatsoratmajles=@formatsoratmajles "
        cmsoratmajles.Parameters.AddWithValue("@formatsoratmajles", ComboBox18.SelectedIndex)
        cmsoratmajles.CommandType = CommandType.Text
        cmsoratmajles.ExecuteNonQuery()

        Dim cmd022 As New SqlCommand
        cmd022.Connection = ClsFunction.setcon()
        cmd022.CommandText = " update samat set copysharhkoliSoratrize=@copysharhkoliSoratrize  "
        cmd022.Parameters.AddWithValue("@copysharhkoliSoratrize", CheckBox21.Checked)
        cmd022.CommandType = CommandType.Text
        cmd022.ExecuteNonQuery()

        Dim cmd026 As New SqlCommand
        cmd026.Connection = ClsFunction.setcon()
        cmd026.CommandText = " update samat set MazadInBodje=@MazadInBodje  "
        cmd026.Parameters.AddWithValue("@MazadInBodje", CheckBox26.Checked)
        cmd026.CommandType = CommandType.Text
        cmd026.ExecuteNonQuery()

        Dim cmd032 As New SqlCommand
        cmd032.Connection = ClsFunction.setcon()
        cmd032.CommandText = " update samat set SabtSanadN=@SabtSanadN  "
        cmd032.Parameters.AddWithValue("@SabtSanadN", CheckBox30.Checked)
        cmd032.CommandType = CommandType.Text
        cmd032.ExecuteNonQuery()

        Dim ch77 As New SqlCommand
        ch77.Connection = ClsFunction.setcon()
        ch77.CommandText = " update samat set SabtDateMSoratriz=@SabtDateMSoratriz  "
        ch77.Parameters.AddWithValue("@SabtDateMSoratriz", CheckBox32.Checked)
        ch77.CommandType = CommandType.Text
        ch77.ExecuteNonQuery()

        Dim cmd0221 As New SqlCommand
        cmd0221.Connection = ClsFunction.setcon()
        cmd0221.CommandText = " update samat set copynamekaladasharh=@copynamekaladasharh  "
        cmd0221.Parameters.AddWithValue("@copynamekaladasharh", CheckBox36.Checked)
        cmd0221.CommandType = CommandType.Text
        cmd0221.ExecuteNonQuery()

        Dim cmd0224 As New SqlCommand
        cmd0224.Connection = ClsFunction.setcon()
        cmd0224.CommandText = " update samat set AdamSabtSanadBaKhali=@AdamSabtSanadBaKhali  "
        cmd0224.Parameters.AddWithValue("@AdamSabtSanadBaKhali", CheckBox33.Checked)
        cmd0224.CommandType = CommandType.Text
        cmd0224.ExecuteNonQuery()

        Dim cmd0225 As New SqlCommand
        cmd0225.Connection = ClsFunction.setcon()
        cmd0225.CommandText = " update samat set MazadInBodjeM=@MazadInBodjeM  "
        cmd0225.Parameters.AddWithValue("@MazadInBodjeM", CheckBox31.Checked)
        cmd0225.CommandType = CommandType.Text
        cmd0225.ExecuteNonQuery()

        Dim cmdkhar As New SqlCommand
        cmdkhar.Connection = ClsFunction.setcon()
        cmdkhar.CommandText = " update samat set formatDarkhastKharid=@formatDarkhastKharid  "
        cmdkhar.Parameters.AddWithValue("@formatDarkhastKharid", ComboBox19.SelectedIndex)
        cmdkhar.CommandType = CommandType.Text
        cmdkhar.ExecuteNonQuery()

        Dim cmdpar As New SqlCommand
        cmdpar.Connection = ClsFunction.setcon()
        cmdpar.CommandText = " update samat set formatDarkhastSanad=@formatDarkhastSanad  "
        cmdpar.Parameters.AddWithValue("@formatDarkhastSanad", ComboBox21.SelectedIndex)
        cmdpar.CommandType = CommandType.Text
        cmdpar.ExecuteNonQuery()

        Dim cmd025 As New SqlCommand
        cmd025.Connection = ClsFunction.setcon()
        cmd025.CommandText = " update samat set NEShSo=@NEShSo  "
        cmd025.Parameters.AddWithValue("@NEShSo", CheckBox27.Checked)
        cmd025.CommandType = CommandType.Text
        cmd025.ExecuteNonQuery()

        ' Reached only after every update above has run without an exception, so seeing this
        ' message means all of the columns were written.
        Pmsgbox.ShowMessage(1, "تنظیمات فوق ثبت شد", "خطا", _
                                  Windows.Forms.MessageBoxButtons.OK, _
                                  Windows.Forms.MessageBoxIcon.Information, _
                                  System.Windows.Forms.MessageBoxDefaultButton.Button1, _
                                  Windows.Forms.MessageBoxOptions.RightAlign, _
                                  MsgBoxStyle.OkOnly)
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged

    End Sub

    ''' <summary>
    ''' Saves only the current key's row, while Button4 writes SabtSortAglam to every row. The KeyUp
    ''' handler below issues the same update.
    ''' </summary>
    Private Sub CheckBox10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.Click

        Dim cmdup As New SqlCommand

        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set SabtSortAglam=@SabtSortAglam" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

        cmdup.Parameters.AddWithValue("@SabtSortAglam", CheckBox10.Checked)
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs the same row-scoped update when the Space key is released over the checkbox; any other
    ''' key writes nothing.
    ''' </summary>
    Private Sub CheckBox10_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox10.KeyUp
        If e.KeyCode = Keys.Space Then

            Dim cmdup As New SqlCommand

            cmdup.Connection = ClsFunction.setcon()
            cmdup.CommandText = " update samat set SabtSortAglam=@SabtSortAglam" _
                               & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

            cmdup.Parameters.AddWithValue("@SabtSortAglam", CheckBox10.Checked)
            AddSamatKeyParameters(cmdup)

            cmdup.CommandType = CommandType.Text
            cmdup.ExecuteNonQuery()

        End If
    End Sub

    ''' <summary>
    ''' Saves NoeDarvaghChek for the current row only, storing the raw index. Because the event also
    ''' fires on programmatic selection, loading the form's values can trigger this write.
    ''' </summary>
    Private Sub ComboBox14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox14.SelectedIndexChanged
        Dim cmdup As New SqlCommand

        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set NoeDarvaghChek=@NoeDarvaghChek" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

        cmdup.Parameters.AddWithValue("@NoeDarvaghChek", ComboBox14.SelectedIndex)
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

    End Sub

    ''' <summary>
    ''' NoeTayedChek is saved the same way as NoeDarvaghChek: raw SelectedIndex, limited to the
    ''' current key's row.
    ''' </summary>
    Private Sub ComboBox15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged
        Dim cmdup As New SqlCommand

        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set NoeTayedChek=@NoeTayedChek" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

        cmdup.Parameters.AddWithValue("@NoeTayedChek", ComboBox15.SelectedIndex)
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' This checkbox saves on CheckedChanged rather than Click, so setting Checked from code, for
    ''' example while loading, also writes the value to the current row.
    ''' </summary>
    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        Dim cmdup As New SqlCommand

        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set showMarkazHazineh=@showMarkazHazineh" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

        cmdup.Parameters.AddWithValue("@showMarkazHazineh", CheckBox11.Checked)
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        cmdup.ExecuteNonQuery()
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged

    End Sub

    ''' <summary>
    ''' Errors from this update are passed on, so a failed save of sabtdaramad is not silent.
    ''' </summary>
    Private Sub CheckBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.Click

        Dim cmdup As New SqlCommand

        cmdup.Connection = ClsFunction.setcon()
        ' Only the samat row of the current set_data codes is changed; Button4 writes sabtdaramad
        ' to all rows from ComboBox11.
        cmdup.CommandText = " update samat set sabtdaramad=@sabtdaramad" _
                           & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        ' The Boolean Checked state is sent as the parameter value, and SqlClient infers the
        ' parameter type from it.
        cmdup.Parameters.AddWithValue("@sabtdaramad", CheckBox13.Checked)
        AddSamatKeyParameters(cmdup)

        cmdup.CommandType = CommandType.Text
        Try
            cmdup.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
