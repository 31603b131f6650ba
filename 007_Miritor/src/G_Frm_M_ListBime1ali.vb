' Builds a monthly health-insurance list for the personnel of the current organization scope and
' shows it as a Crystal Reports report. When the form appears it preselects the current Shamsi
' year and month. The toolbar button then refreshes a database staging table from the payroll
' calculation function for that period. It reads each person who has a positive health-insurance
' item and fills one row per person in the Bime1 table of a typed dataset, which is then bound to
' the report. Every query filters on the five scope codes held in set_data, so those codes must be
' set before the button is pressed.
Imports Fensaro
Public Class G_Frm_M_ListBime1ali
    Public code_karkah, code_a, code_sh, code_b, code_da, code_dy As String
    ''' <summary>
    ''' Holds the Bime1 table that the report is bound to. It is a form-level instance, so rows from
    ''' an earlier run survive until the table is cleared; both the Shown handler and the button
    ''' clear it first.
    ''' </summary>
    Dim DataSetBime As New DataSetBimeKhadamat
    Dim ShKarkah, NameKarfarma, Adreess, name_shobe As String
    Dim Sbimekarkar, SbimeKarfarma, Sbimebikari, tadatadmard, tadadzan, jammazamazamashmolbadastmozd As Double

    Private Sub G_Frm_M_ListBime1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub G_Frm_M_ListBime1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Seeds the period inputs from the server date converted to Shamsi text. The year is
    ''' characters 1–4 and the month is characters 6–7. For "1402/07/15" the year box gets "1402"
    ''' and the combo index becomes 7 − 1 = 6.
    ''' </summary>
    Private Sub G_Frm_M_ListBime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        Me.c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        Try
            ' Clear can throw if the typed dataset has no Bime1 table; the empty Catch lets the
            ' form open regardless.
            DataSetBime.Tables("Bime1").Clear()
        Catch ex As Exception

        End Try
        Dim Dt_BimeShobe As New DataTable
        Me.t1.Focus()
    End Sub


    ''' <summary>
    ''' Enter or Down moves focus from the year box to the month combo, so the period can be entered
    ''' from the keyboard alone.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.c1.Focus()
    End Sub

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub
    ''' <summary>
    ''' Produces the report for the year in t1 and the month in c1 (index + 1). It first refreshes
    ''' the staging table, then builds one Bime1 row per distinct (code_p, olaviat) pair. Any
    ''' exception inside the outer Try stops the build and shows the message, and the report is not
    ''' opened.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' This text is the payroll item name used later to sum the insurable base. For either of
        ' the two organization names tested here, the retirement item is used instead.
        Dim noe_bimh As String = "مشمول بیمه"
        If Fensaro.set_data.name_shercat = "سازمان نمونه الف" Or Fensaro.set_data.name_shercat = "سازمان نمونه ب" Then noe_bimh = "مشمول بازنشستگی"
        Try
            Try
                DataSetBime.Tables("Bime1").Clear()
            Catch ex As Exception

            End Try
            Try
            Catch ex As Exception

            End Try
            ' The year must be at least four characters and digits only. Otherwise the method
            ' shows an error and returns before it touches the staging table.
            If Me.t1.TextLength < 4 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(Me.t1.Text.Trim, "^[0-9]+$") Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Deletes this scope's rows from the staging table before the insert below. Without
            ' this step, repeated runs would add the same amounts again and inflate every sum()
            ' read later.
            objDbfunctions.FunQry(" delete  from " & _
                                  "p_M_Mohasebe_HogogShowKoliFuShow " & _
                                  " where  code_a='" & set_data.code_a & "' " & _
                                  " and code_sh='" & set_data.code_sh & "'" & _
                                  " and code_b='" & set_data.code_b & "'" & _
                                  " and code_da='" & set_data.code_da & "'" & _
                                  " and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Fills the staging table from the table-valued function, called with da, dy, 0, the
            ' year and the month. Only rows matching all five scope codes are copied, so other
            ' scopes in the shared table are left as they are.
            objDbfunctions.FunQry(" insert into " & _
                                  " p_M_Mohasebe_HogogShowKoliFuShow " & _
                                  " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy " & _
                                  " from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(Me.t1.Text) & " ," & Val(Me.c1.SelectedIndex + 1) & " )" & _
                                  " where  code_a='" & set_data.code_a & "' " & _
                                  " and code_sh='" & set_data.code_sh & "'" & _
                                  " and code_b='" & set_data.code_b & "'" & _
                                  " and code_da='" & set_data.code_da & "'" & _
                                  " and code_dy='" & set_data.code_dy & "'  " _
                                  , ClsFunction.DataType.DataTable)
            Dim dt As New DataTable
            ' Picks the people to list: anyone with a positive amount on either health-insurance
            ' share item in the chosen period. The constant third column is not read. A person
            ' with two different olaviat values yields two rows, because DISTINCT covers both
            ' columns.
            Dim qry As String = "select DISTINCT code_p,olaviat,1 from " & _
                    "    p_M_Mohasebe_HogogShowKoliFuShow   as a where magdar>0 and " & _
                    "  sal_jari='" & Me.t1.Text.Trim & "'" & _
                    " and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & "' " & _
                    "     and code_a='" & set_data.code_a & "' " & _
                                " and code_sh='" & set_data.code_sh & "'" & _
                                " and code_b='" & set_data.code_b & "'" & _
                                " and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' " & _
                    "    and(name_amalkar=N'بیمه خدمات درمانی سهم کارمند' or name_amalkar=N'بیمه خدمات درمانی سهم کار فرما')  "
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim dtshcontrakt As New DataTable
                    ' Gets the full name (name and family joined by a space) and code_mali.
                    ' Rows(0) is read without a count check, so a code_p with no personnel record
                    ' throws. That aborts the whole run into the outer Catch.
                    dtshcontrakt = objDbfunctions.FunQry(" select name_p + ' ' + family_p , code_mali from p_etlate_persnel where code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "' " & _
                     "     and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' " & _
                      "", ClsFunction.DataType.DataTable)
                    ' A new row is appended and every later write targets the last row. The order
                    ' therefore matters: nothing else may add rows to Bime1 inside this loop.
                    DataSetBime.Tables("Bime1").Rows.Add()
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("Name") = Trim(dtshcontrakt.Rows(0).Item(0).ToString)
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("CodeMeli") = Trim(dtshcontrakt.Rows(0).Item(1).ToString)
                    ' Selects the dependant counts from the most recent health-insurance record
                    ' effective on or before the first day of the chosen month. The inner
                    ' max(tarikh_ejra) picks the latest date per person under the same scope and
                    ' cutoff. Dates are compared as text.
                    dtshcontrakt = objDbfunctions.FunQry(" select  tabai1, tabai2, tabai3 from p_ep_bime_darmani  as a where code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                    "      and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                                        "    and  a.tarikh_ejra <= '" & Me.t1.Text.Trim & "/" & _
                                             G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & _
                                             "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p  " & _
                      "  and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                       "  and  b.tarikh_ejra <= '" & Me.t1.Text.Trim & "/" & _
                                             G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & _
                                             "/01')", ClsFunction.DataType.DataTable)
                    If dtshcontrakt.Rows.Count > 0 Then
                        ' Jt counts the insured person plus the three dependant groups. With
                        ' tabai1 = 2, tabai2 = 1 and tabai3 = 0, Jt = 1 + 2 + 1 + 0 = 4.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("Asli") = 1
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("t1") = Val(dtshcontrakt.Rows(0).Item(0).ToString)
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("t2") = Val(dtshcontrakt.Rows(0).Item(1).ToString)
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("t3") = Val(dtshcontrakt.Rows(0).Item(2).ToString)
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("Jt") = 1 + Val(dtshcontrakt.Rows(0).Item(0).ToString) + Val(dtshcontrakt.Rows(0).Item(1).ToString) + Val(dtshcontrakt.Rows(0).Item(2).ToString)
                    Else
                        ' With no health-insurance record the person is still listed, alone: all
                        ' dependant counts are 0 and Jt is 1.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("Asli") = 1
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("t1") = 0
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("t2") = 0
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("t3") = 0
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("Jt") = 1
                    End If
                    ' Gets the person's shomare_daftarche for ShBime. A person without a sarbarg
                    ' record gets an empty string rather than a missing value.
                    dtshcontrakt = objDbfunctions.FunQry(" select shomare_daftarche from " & _
                                            "p_ep_bime_sarbarg where code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                     "      and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' " & _
                     "", ClsFunction.DataType.DataTable)
                    If dtshcontrakt.Rows.Count > 0 Then
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShBime") = Trim(dtshcontrakt.Rows(0).Item(0).ToString)
                    Else
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShBime") = ""
                    End If
                    '******محاسبه ي خانوار
                    Dim dt_bime_darmani As New DataTable
                    ' Repeats the latest-record lookup to get the tabai2 and tabai3 counts used
                    ' for the extra per-dependant amounts below.
                    dt_bime_darmani = objDbfunctions.FunQry(" select tabai2,MabT2,tabai3,MabT3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                      "    and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                                        "    and  a.tarikh_ejra <= '" & Me.t1.Text.Trim & "/" & _
                                             G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & _
                                             "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p  " & _
                      "  and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                       "   and  b.tarikh_ejra <= '" & Me.t1.Text.Trim & "/" & _
                                             G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & _
                                             "/01')", ClsFunction.DataType.DataTable)
                    ' Counts and per-head rates default to zero. With no effective record, HsT2
                    ' and HsT3 come out 0.
                    Dim kht2 As Integer = 0
                    Dim mkht2 As Integer = 0
                    Dim kht3 As Integer = 0
                    Dim mkht3 As Integer = 0
                    If dt_bime_darmani.Rows.Count > 0 Then
                        kht2 = Val(dt_bime_darmani.Rows(0).Item("tabai2").ToString)
                        ' The tabai2 rate is non-zero only for the first organization name, in
                        ' year 1401, after month 5. In every other case mkht2 stays 0, so HsT2 is
                        ' 0.
                        If Val(Me.t1.Text) = 1401 And Val(Me.c1.SelectedIndex + 1) > 5 And Fensaro.set_data.name_shercat = "سازمان نمونه الف" Then mkht2 = 920000
                        kht3 = Val(dt_bime_darmani.Rows(0).Item("tabai3").ToString)
                        ' The single-line If/Else gives the tabai3 rate: one rate for year 1401
                        ' from month 3 on, and the other rate for every other period. For example,
                        ' year 1402, month 1 takes the Else value.
                        If Val(Me.t1.Text) = 1401 And Val(Me.c1.SelectedIndex + 1) > 2 Then mkht3 = 1124444 Else mkht3 = 875111
                    End If
                    ' HsT2 = count × rate. For example, kht2 = 2 and mkht2 = 920000 give 1840000.
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT2") = kht2 * mkht2
                    ' For the second organization name, HsT3 is forced to 0 whatever the tabai3
                    ' count is.
                    If Fensaro.set_data.name_shercat = "سازمان نمونه ب" Then
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT3") = 0
                    Else
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT3") = kht3 * mkht3
                    End If
                    '******shame bime shod
                    dtshcontrakt = objDbfunctions.FunQry("select  sum(magdar)  from " &
                                                         "    p_M_Mohasebe_HogogShowKoliFuShow   as a where  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                      "      and  sal_jari='" & Me.t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & "'" & _
                      "      and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                        "   and(name_amalkar=N'بیمه خدمات درمانی سهم کارمند' )  ", ClsFunction.DataType.DataTable)
                    If dtshcontrakt.Rows.Count > 0 Then
                        ' The employee's own share is the employee-share total minus the extra
                        ' dependant amounts. HsT2 and HsT3 must already be set on this row before
                        ' this line runs.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShameBimeShode") = Val(dtshcontrakt.Rows(0).Item(0).ToString) - Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT2").ToString) - Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT3").ToString)
                    Else
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShameBimeShode") = 0
                    End If
                    '******share karfarma
                    dtshcontrakt = objDbfunctions.FunQry("select  sum(magdar) from " &
                                                         "    p_M_Mohasebe_HogogShowKoliFuShow   as a where   code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                      "      and  sal_jari='" & Me.t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & "'" & _
                      "      and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                        "    and( name_amalkar=N'بیمه خدمات درمانی سهم کار فرما')  ", ClsFunction.DataType.DataTable)
                    If dtshcontrakt.Rows.Count > 0 Then
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShahmeKarfarma") = Val(dtshcontrakt.Rows(0).Item(0).ToString)
                    Else
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShahmeKarfarma") = 0
                    End If
                    '******mashmol bime
                    dtshcontrakt = objDbfunctions.FunQry("select  sum(magdar) from " &
                                                         "    p_M_Mohasebe_HogogShowKoliFuShow   as a where  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                      "      and   sal_jari='" & Me.t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & "'" & _
                      "      and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                        "     and( name_amalkar=N'" & noe_bimh & "')  ", ClsFunction.DataType.DataTable)
                    If Fensaro.set_data.name_shercat = "سازمان نمونه ب" Then
                        dtshcontrakt = objDbfunctions.FunQry("select  sum(magdar) from " &
                                                             "    p_M_Mohasebe_HogogShowKoliFuShow   as a where  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'" & _
                          "      and   sal_jari='" & Me.t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString & "'" & _
                          "      and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "'" & _
                    " and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "'" & _
                        "     and( name_amalkar=N'مشمول بازنشستگی' or name_amalkar=N'مقرری ماه اول')  ", ClsFunction.DataType.DataTable)
                    End If
                    If dtshcontrakt.Rows.Count > 0 Then
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("MabMashmol") = Val(dtshcontrakt.Rows(0).Item(0).ToString)
                    Else
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("MabMashmol") = 0
                    End If
                    ' JameKol adds the four amounts already on the row. With ShameBimeShode
                    ' 500000, ShahmeKarfarma 200000, HsT2 0 and HsT3 0, JameKol is 700000.
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("JameKol") = Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShameBimeShode").ToString) + Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShahmeKarfarma").ToString) + Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT2").ToString) + Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("HsT3").ToString)
                    ' For the second organization name in year 1402 only, MabMashmol is recomputed
                    ' from the shares instead of taken from the base sum.
                    If Fensaro.set_data.name_shercat = "سازمان نمونه ب" Then
                        Dim bime As Double = 0
                        If Val(Me.t1.Text) = 1402 Then
                            bime = 1196000
                            ' With dependants: (ShameBimeShode − kht2 × 1196000) × 100 / 2, for
                            ' example (3000000 − 1196000) × 100 / 2 = 90200000. Without
                            ' dependants: JameKol × 100 / 7, for example 700000 × 100 / 7 =
                            ' 10000000.
                            If kht2 > 0 Then DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("MabMashmol") = ((Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("ShameBimeShode").ToString) - kht2 * bime) * 100) / 2 Else DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("MabMashmol") = (Val(DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1).Item("JameKol").ToString) * 100) / 7
                        End If
                    End If
                Next
            End If
            ' Binds the filled table to the report and passes the organization name, the set_mah
            ' month text and the trimmed year as parameters. The shared viewer form is then shown
            ' modally.
            Dim m_rpt As New ListBimeKhadamat
            m_rpt.SetDataSource(DataSetBime.Tables("Bime1"))
            m_rpt.SetParameterValue("shercat", set_data.name_shercat)
            m_rpt.SetParameterValue("mah", G_Frm_M_gozaresh_Hogog_M0A.set_mah(Me.c1.SelectedIndex + 1).ToString)
            m_rpt.SetParameterValue("sal", Me.t1.Text.Trim)
            Form_gozaresh.CrystalReportViewer1.ReportSource = m_rpt
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form from any control.
    ''' </summary>
    Private Sub G_Frm_M_ListBime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' The close button works the same way as Escape.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
End Class
