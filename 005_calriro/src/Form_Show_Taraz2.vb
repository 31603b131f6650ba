' Builds trial-balance tables from voucher lines in SQL Server, using the criteria of whichever
' trial-balance screen is showing. filter_preint reads that screen into the public text fields,
' the SQL fragments s1 to s5 and a parameter dictionary, and calls hesab_range for the account
' bounds. taraz_besaz runs filter_preint first, so every build starts from fresh criteria. It then
' groups by the level held in noe, binds the organisation keys from set_data along with every
' dictionary entry, and replaces table. reset_table and reset_table6 are the two entry points, and
' they differ only in whether movement before the voucher range is returned. Option Compare Text
' makes string comparisons here, such as those in Select Case noe, case-insensitive.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cm3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Replaced, not refilled, by taraz_besaz: each build assigns a new DataTable named taraz.
    ''' </summary>
    Public table As New DataTable
    Public tableA As New DataTable
    ''' <summary>
    ''' SQL fragments built by filter_preint and emptied at the start of each call. s1 is the
    ''' voucher range, s2 the span before it, s3 the posting kind, s4 the account bounds, and s5 the
    ''' HAVING conditions on balance and amount.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6 As String
    Public s_code1, s_code2, s_vabaste1, s_vabaste2, s_vabaste_hasab As String
    ''' <summary>
    ''' Plain-text copies of the criteria, set by filter_preint and reset to empty on each call.
    ''' sabt_g stays empty when the kind is draft or all.
    ''' </summary>
    Public sabt_m, sabt_g As String
    Public code_s_as, code_s_ta As String
    Public date_s_as, date_s_ta As String
    Public noe As String

    ''' <summary>
    ''' InitializeComponent must run before any control declared above is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The criteria of the visible trial-balance screen, read by filter_preint for reset_table
    ''' and reset_table6: grouping level (noe), voucher-number or date range, voucher kind and the
    ''' account range; each value reaches the SQL as a parameter.
    ''' </summary>
    Private taraz_param As New Dictionary(Of String, Object)
    ''' <summary>
    ''' True only when the voucher-number range, not the date range, was taken.
    ''' </summary>
    Private taraz_code As Boolean
    ''' <summary>
    ''' ComboBox29 index: 0 keeps accounts with a nonzero balance, 1 keeps those with a zero
    ''' balance, and any other value, including the default 2 or -1, adds no condition.
    ''' </summary>
    Private taraz_mande As Integer = 2
    ''' <summary>
    ''' Amount bounds on the absolute balance; they apply only when both are above zero.
    ''' </summary>
    Private taraz_az, taraz_ta As Decimal

    ''' <summary>
    ''' Reads the visible trial-balance screen (Form_Taraze_Kol, _Moein, _Tafzili, _Vabaste_Hesab,
    ''' _Vabaste11) into the public criteria: noe (kol, moein, tafsili, tafsili2, vabaste level,
    ''' markaz), code_s_as/ta or date_s_as/ta, sabt_m/sabt_g (ComboBox2: 0 temporary, 1 draft,
    ''' 2 permanent, 3 all) and the account range; s1 .. s4 hold the SQL conditions on them, s5 the
    ''' balance condition of ComboBox29 and the amount range.
    ''' </summary>
    Public Sub filter_preint()
        ' Everything is cleared first so criteria from a previous screen or call cannot leak into
        ' this one. hesab_range writes into taraz_param, so the dictionary must be empty before it
        ' runs.
        s1 = "" : s2 = "" : s3 = "" : s4 = "" : s5 = "" : s6 = ""
        noe = "" : sabt_m = "" : sabt_g = ""
        code_s_as = "" : code_s_ta = "" : date_s_as = "" : date_s_ta = ""
        taraz_param.Clear()
        taraz_code = False
        taraz_mande = 2
        taraz_az = 0 : taraz_ta = 0
        Dim tb1, tb2, tb3, tb4, tb9, tb10 As String
        Dim kind As Integer = 3
        Dim radif As Boolean = False
        ' Only the first visible screen in this order is read; if none is visible, the method
        ' exits with all criteria empty, and taraz_besaz then groups at the kol level with no
        ' range.
        If Form_Taraze_Kol.Visible Then
            noe = "kol"
            radif = Form_Taraze_Kol.RadioButton1.Checked
            tb1 = Form_Taraze_Kol.TextBox1.Text : tb2 = Form_Taraze_Kol.TextBox2.Text : tb3 = Form_Taraze_Kol.TextBox3.Text : tb4 = Form_Taraze_Kol.TextBox4.Text
            tb9 = Form_Taraze_Kol.TextBox9.Text : tb10 = Form_Taraze_Kol.TextBox10.Text
            kind = Form_Taraze_Kol.ComboBox2.SelectedIndex : taraz_mande = Form_Taraze_Kol.ComboBox29.SelectedIndex
            ' The bound applies only when the group code is positive, so a lower bound of account
            ' 1-2 adds a condition using @acode_g=1 and @acode_k=2, while a zero group code leaves
            ' that side open.
            If Form_Taraze_Kol.g1 > 0 Then s4 &= hesab_range(">=", {"code_g", "code_k"}, {Form_Taraze_Kol.g1, Form_Taraze_Kol.k1}, "a")
            If Form_Taraze_Kol.g2 > 0 Then s4 &= hesab_range("<=", {"code_g", "code_k"}, {Form_Taraze_Kol.g2, Form_Taraze_Kol.k2}, "b")
        ElseIf Form_Taraze_Moein.Visible Then
            noe = "moein"
            radif = Form_Taraze_Moein.RadioButton1.Checked
            tb1 = Form_Taraze_Moein.TextBox1.Text : tb2 = Form_Taraze_Moein.TextBox2.Text : tb3 = Form_Taraze_Moein.TextBox3.Text : tb4 = Form_Taraze_Moein.TextBox4.Text
            tb9 = Form_Taraze_Moein.TextBox9.Text : tb10 = Form_Taraze_Moein.TextBox10.Text
            kind = Form_Taraze_Moein.ComboBox2.SelectedIndex : taraz_mande = Form_Taraze_Moein.ComboBox29.SelectedIndex
            If Form_Taraze_Moein.g1 > 0 Then s4 &= hesab_range(">=", {"code_g", "code_k", "code_m"}, {Form_Taraze_Moein.g1, Form_Taraze_Moein.k1, Form_Taraze_Moein.m1}, "a")
            If Form_Taraze_Moein.g2 > 0 Then s4 &= hesab_range("<=", {"code_g", "code_k", "code_m"}, {Form_Taraze_Moein.g2, Form_Taraze_Moein.k2, Form_Taraze_Moein.m2}, "b")
        ElseIf Form_Taraze_Tafzili.Visible Then
            ' ComboBox1 index 1 adds the code_t2 level, which is why the bounds below take five
            ' columns instead of four.
            noe = If(Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 1, "tafsili2", "tafsili")
            radif = Form_Taraze_Tafzili.RadioButton1.Checked
            tb1 = Form_Taraze_Tafzili.TextBox1.Text : tb2 = Form_Taraze_Tafzili.TextBox2.Text : tb3 = Form_Taraze_Tafzili.TextBox3.Text : tb4 = Form_Taraze_Tafzili.TextBox4.Text
            tb9 = Form_Taraze_Tafzili.TextBox9.Text : tb10 = Form_Taraze_Tafzili.TextBox10.Text
            kind = Form_Taraze_Tafzili.ComboBox2.SelectedIndex : taraz_mande = Form_Taraze_Tafzili.ComboBox29.SelectedIndex
            If noe = "tafsili2" Then
                If Form_Taraze_Tafzili.g1 > 0 Then s4 &= hesab_range(">=", {"code_g", "code_k", "code_m", "code_t", "code_t2"}, {Form_Taraze_Tafzili.g1, Form_Taraze_Tafzili.k1, Form_Taraze_Tafzili.m1, Form_Taraze_Tafzili.t1, Form_Taraze_Tafzili.t12}, "a")
                If Form_Taraze_Tafzili.g2 > 0 Then s4 &= hesab_range("<=", {"code_g", "code_k", "code_m", "code_t", "code_t2"}, {Form_Taraze_Tafzili.g2, Form_Taraze_Tafzili.k2, Form_Taraze_Tafzili.m2, Form_Taraze_Tafzili.t2, Form_Taraze_Tafzili.t22}, "b")
            Else
                If Form_Taraze_Tafzili.g1 > 0 Then s4 &= hesab_range(">=", {"code_g", "code_k", "code_m", "code_t"}, {Form_Taraze_Tafzili.g1, Form_Taraze_Tafzili.k1, Form_Taraze_Tafzili.m1, Form_Taraze_Tafzili.t1}, "a")
                If Form_Taraze_Tafzili.g2 > 0 Then s4 &= hesab_range("<=", {"code_g", "code_k", "code_m", "code_t"}, {Form_Taraze_Tafzili.g2, Form_Taraze_Tafzili.k2, Form_Taraze_Tafzili.m2, Form_Taraze_Tafzili.t2}, "b")
            End If
        ElseIf Form_Taraze_Vabaste_Hesab.Visible Then
            ' Produces vabaste0 to vabaste3. Math.Max turns an unselected combo (-1) into
            ' vabaste0, which taraz_besaz groups like kol.
            noe = "vabaste" & Math.Max(0, Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex)
            tb1 = Form_Taraze_Vabaste_Hesab.TextBox1.Text : tb2 = Form_Taraze_Vabaste_Hesab.TextBox2.Text : tb3 = Form_Taraze_Vabaste_Hesab.TextBox3.Text : tb4 = Form_Taraze_Vabaste_Hesab.TextBox4.Text
            tb9 = Form_Taraze_Vabaste_Hesab.TextBox9.Text : tb10 = Form_Taraze_Vabaste_Hesab.TextBox10.Text
            kind = Form_Taraze_Vabaste_Hesab.ComboBox2.SelectedIndex : taraz_mande = Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex
            ' These screens have no radio button, so the voucher-number range is used whenever
            ' both numbers are positive, and the dates are used otherwise.
            radif = Val(tb1) > 0 And Val(tb2) > 0
            If Trim(Form_Taraze_Vabaste_Hesab.TextBox5.Text) <> "" Then
                ' One entered account code matches any of the four level codes of a line, so the
                ' same value filters at whichever level it belongs to.
                s4 &= " and (code_hk=@hesab or code_hm=@hesab or code_ht=@hesab or code_h=@hesab) "
                taraz_param("@hesab") = Trim(Form_Taraze_Vabaste_Hesab.TextBox5.Text)
            End If
        ElseIf Form_Taraze_Vabaste11.Visible Then
            ' A missing Tag or Tag "0" selects grouping by group and subgroup; any other Tag
            ' selects grouping by cost centre (code_mh).
            noe = If(Form_Taraze_Vabaste11.Tag Is Nothing OrElse Form_Taraze_Vabaste11.Tag.ToString = "0", "goroh", "markaz")
            tb1 = Form_Taraze_Vabaste11.TextBox1.Text : tb2 = Form_Taraze_Vabaste11.TextBox2.Text : tb3 = Form_Taraze_Vabaste11.TextBox3.Text : tb4 = Form_Taraze_Vabaste11.TextBox4.Text
            tb9 = Form_Taraze_Vabaste11.TextBox19.Text : tb10 = Form_Taraze_Vabaste11.TextBox13.Text
            kind = Form_Taraze_Vabaste11.ComboBox2.SelectedIndex : taraz_mande = Form_Taraze_Vabaste11.ComboBox29.SelectedIndex
            radif = Val(tb1) > 0 And Val(tb2) > 0
        Else
            Exit Sub
        End If

        ' Voucher range by number (RadioButton1) or by date; the opening columns of the six- and
        ' eight-column balance take what comes before it.
        If radif Then
            ' Both numbers must be positive. If either is empty or zero, no voucher range is set
            ' at all, and the date boxes are not consulted as a fallback.
            If Val(tb1) > 0 And Val(tb2) > 0 Then
                taraz_code = True
                ' Val normalises the text, so " 12abc" is stored as "12".
                code_s_as = CStr(Val(tb1)) : code_s_ta = CStr(Val(tb2))
                s1 = " code_s between @code_s_as and @code_s_ta "
                ' s2 is the span before the range; only reset_table6 uses it, for the opening
                ' columns.
                s2 = " code_s < @code_s_as "
                taraz_param("@code_s_as") = Val(tb1)
                taraz_param("@code_s_ta") = Val(tb2)
            End If
        ElseIf IsDate(shamsi_to_miliadi.tabdil(Trim(tb3))) And IsDate(shamsi_to_miliadi.tabdil(Trim(tb4))) Then
            date_s_as = Trim(tb3) : date_s_ta = Trim(tb4)
            s1 = " date_s between @date_s_as and @date_s_ta "
            s2 = " date_s < @date_s_as "
            taraz_param("@date_s_as") = date_s_as
            taraz_param("@date_s_ta") = date_s_ta
        End If
        ' Index 3 (all) or no selection (-1) leaves s3 empty, so vouchers of every posting kind
        ' are read.
        Select Case kind
            Case 0
                sabt_m = "1" : sabt_g = "0"
                s3 = " and sabt_m=1 and sabt_g=0 "
            Case 1
                sabt_m = "0"
                s3 = " and sabt_m=0 "
            Case 2
                sabt_m = "1" : sabt_g = "1"
                s3 = " and sabt_m=1 and sabt_g=1 "
        End Select
        ' Both fragments start with "and" because taraz_besaz appends s5 after its HAVING clause;
        ' they test the debit-minus-credit balance of each group.
        If taraz_mande = 0 Then s5 &= " and sum(isnull(mab_bad,0))-sum(isnull(mab_bas,0))<>0 "
        If taraz_mande = 1 Then s5 &= " and sum(isnull(mab_bad,0))-sum(isnull(mab_bas,0))=0 "
        Try
            ' Thousands separators are stripped, so "1,250,000" becomes 1250000. If either box
            ' fails to parse, both bounds return to zero and the amount range is dropped.
            taraz_az = CDec(Replace(Trim(tb9), ",", ""))
            taraz_ta = CDec(Replace(Trim(tb10), ",", ""))
        Catch ex As Exception
            taraz_az = 0 : taraz_ta = 0
        End Try
        If taraz_az > 0 And taraz_ta > 0 Then
            ' abs makes the range match debit and credit balances alike: with 100 to 500, a
            ' balance of -300 is kept and a balance of 600 is not.
            s5 &= " and abs(sum(isnull(mab_bad,0))-sum(isnull(mab_bas,0))) between @mablag_az and @mablag_ta "
            taraz_param("@mablag_az") = taraz_az
            taraz_param("@mablag_ta") = taraz_ta
        End If
    End Sub

    ''' <summary>
    ''' " and (cols) op (values)" in code order, e.g. code_g, code_k &gt;= 1, 2 is
    ''' (code_g &gt; 1 or (code_g = 1 and code_k &gt;= 2)); the values become parameters named after p.
    ''' </summary>
    Private Function hesab_range(ByVal op As String, ByVal cols() As String, ByVal vals() As Integer, ByVal p As String) As String
        Dim sakht As String = ""
        ' Walks from the finest column to the coarsest, wrapping the condition built so far. Each
        ' outer column gets a strict comparison, taken from the first character of op, plus an
        ' equality branch that defers to the finer columns.
        For i As Integer = cols.Length - 1 To 0 Step -1
            ' The prefix p ("a" for the lower bound, "b" for the upper) keeps both bounds on the
            ' same column from overwriting each other, for example @acode_g and @bcode_g.
            Dim nam As String = "@" & p & cols(i)
            taraz_param(nam) = vals(i)
            If sakht = "" Then
                sakht = cols(i) & op & nam
            Else
                sakht = cols(i) & op.Substring(0, 1) & nam & " or (" & cols(i) & "=" & nam & " and (" & sakht & "))"
            End If
        Next
        Return " and (" & sakht & ") "
    End Function

    ''' <summary>
    ''' Builds table (named taraz, as the trial-balance reports read it) from the posted voucher
    ''' lines of the open year and organisation, one row per account of the level filter_preint
    ''' chose: code_hk and name_k of the account, mab_bad and mab_bas in the voucher range, mande,
    ''' the account codes, and with opening True mab_bada and mab_basa, the movement before the
    ''' range. Without opening, the balance and amount conditions (s5) are applied here.
    ''' </summary>
    Private Sub taraz_besaz(ByVal opening As Boolean)
        ' Must run first: every fragment, noe and taraz_param used below come from this call.
        filter_preint()
        ' goroh is the GROUP BY list, kod and nam give code_hk and name_k, az is the source table,
        ' and sotoon returns the account codes, with zeros for levels the grouping does not use.
        Dim goroh As String, kod As String, nam As String, az As String = "sanad_kol"
        Dim sotoon As String = "code_g, code_k, 0 as code_m, 0 as code_t, 0 as code_goroh, 0 as code_zirgoroh, 0 as code_t2"
        Dim shart As String = ""
        Select Case noe
            Case "moein", "vabaste1"
                goroh = "code_g, code_k, code_m" : kod = "max(code_hm)" : nam = "max(name_mh)"
                sotoon = "code_g, code_k, code_m, 0 as code_t, 0 as code_goroh, 0 as code_zirgoroh, 0 as code_t2"
            Case "tafsili", "vabaste2"
                goroh = "code_g, code_k, code_m, code_t" : kod = "max(code_ht)" : nam = "max(name_ht)"
                sotoon = "code_g, code_k, code_m, code_t, 0 as code_goroh, 0 as code_zirgoroh, 0 as code_t2"
            Case "tafsili2", "vabaste3"
                goroh = "code_g, code_k, code_m, code_t, code_t2" : kod = "max(code_h)" : nam = "max(name_h)"
                sotoon = "code_g, code_k, code_m, code_t, 0 as code_goroh, 0 as code_zirgoroh, code_t2"
            Case "goroh"
                ' Group and subgroup are in the GROUP BY, so their text concatenation needs no
                ' aggregate: group 3 with subgroup 12 yields "312".
                goroh = "code_goroh, code_zirgoroh" : kod = "cast(code_goroh as nvarchar(10))+cast(code_zirgoroh as nvarchar(10))" : nam = "max(name_vabaste)"
                sotoon = "0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, code_goroh, code_zirgoroh, 0 as code_t2"
                shart = " and code_zirgoroh>0 "
            Case "markaz"
                ' Cost centres are read from the sanad table instead of sanad_kol, and lines
                ' without a cost centre (code_mh=0) are left out.
                az = "sanad"
                goroh = "code_mh" : kod = "cast(code_mh as nvarchar(10))" : nam = "max(name_ma)"
                sotoon = "0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, code_mh as code_goroh, 0 as code_zirgoroh, 0 as code_t2"
                shart = " and code_mh>0 "
            Case Else
                goroh = "code_g, code_k" : kod = "max(code_hk)" : nam = "max(name_k)"
        End Select
        ' The vabaste levels reuse the account grouping chosen above but split it further by group
        ' and subgroup. They append the group name to the account name and keep only lines with a
        ' subgroup.
        If noe.StartsWith("vabaste") Then
            goroh &= ", code_goroh, code_zirgoroh"
            nam = nam & " + ' - ' + isnull(max(name_vabaste),'')"
            ' The replace works because every sotoon a vabaste level can reach still holds the
            ' literal "0 as code_goroh, 0 as code_zirgoroh".
            sotoon = sotoon.Replace("0 as code_goroh, 0 as code_zirgoroh", "code_goroh, code_zirgoroh")
            shart = " and code_zirgoroh>0 "
        End If
        ' With no voucher range, "1=1" counts every line in the main columns. With no earlier
        ' span, "1=0" makes the opening columns zero.
        Dim dar As String = If(s1 = "", "1=1", s1)
        Dim gabl As String = If(s2 = "", "1=0", s2)
        ' code_m1 to code_m3 are always returned as zero so the result keeps the same column set
        ' for every level.
        Dim sql As String = "select " & kod & " as code_hk, " & nam & " as name_k, " & sotoon & ", 0 as code_m1, 0 as code_m2, 0 as code_m3, " &
            " sum(case when " & dar & " then isnull(mab_bad,0) else 0 end) as mab_bad, sum(case when " & dar & " then isnull(mab_bas,0) else 0 end) as mab_bas, "
        If opening Then
            ' mande sums every selected line, so with an opening it is the opening movement plus
            ' the movement in the range. For example, 1000 debit before and 400 credit inside
            ' gives 600.
            sql &= " sum(case when " & gabl & " then isnull(mab_bad,0) else 0 end) as mab_bada, sum(case when " & gabl & " then isnull(mab_bas,0) else 0 end) as mab_basa, " &
                   " sum(isnull(mab_bad,0))-sum(isnull(mab_bas,0)) as mande "
        Else
            sql &= " sum(isnull(mab_bad,0))-sum(isnull(mab_bas,0)) as mande "
        End If
        ' With opening, lines before the range are read as well. The HAVING drops groups whose
        ' debit and credit are both zero. s5 is left out of the six-column build, so the balance
        ' and amount filters are not applied there.
        sql &= " from " & az & " where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " &
               " and (" & dar & If(opening, " or " & gabl, "") & ") " & s3 & s4 & shart &
               " group by " & goroh & " having (sum(isnull(mab_bad,0))<>0 or sum(isnull(mab_bas,0))<>0) " & If(opening, "", s5) & " order by 1"
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        ' Organisation keys from set_data are bound on every build. A Nothing key becomes an empty
        ' string, which matches only lines whose key is empty.
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' Binds exactly the names filter_preint and hesab_range wrote into s1 to s5, so every
        ' placeholder in the text has a value.
        For Each kv As KeyValuePair(Of String, Object) In taraz_param
            cmd.Parameters.AddWithValue(kv.Key, kv.Value)
        Next
        Dim dt As New DataTable("taraz")
        Using da As New SqlClient.SqlDataAdapter(cmd)
            ' Fill opens the connection from setcon if it is closed and closes it again
            ' afterwards.
            da.Fill(dt)
        End Using
        ' Any earlier table reference keeps its old rows; readers must take table again after each
        ' build.
        table = dt
    End Sub

    ''' <summary>
    ''' Two- and four-column trial balance of the visible screen into table.
    ''' </summary>
    Public Sub reset_table()
        ' False gives only the range columns and applies the balance and amount conditions.
        taraz_besaz(False)
    End Sub

    ''' <summary>
    ''' Six- and eight-column trial balance (opening movement in mab_bada/mab_basa) into table.
    ''' </summary>
    Public Sub reset_table6()
        ' True adds mab_bada and mab_basa from the span before the range.
        taraz_besaz(True)
    End Sub
End Class
