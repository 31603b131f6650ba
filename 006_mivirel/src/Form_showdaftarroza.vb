' Fills DataGridView1 with SQL query results filtered by controls on Form_dafaterhesbdari_a, which
' must hold their values before this form is shown, and writes totals into TextBox5, TextBox6 and
' TextBox10. bar reads that form's ComboBox3 and runs one of four setgrid routines, each querying
' a different table or view. The Shown event and ButtonX1 call bar, and a column header click
' repeats the same dispatch. The routines share the string fields s and st through st6 as SQL
' fragments, and leave optional opening amounts in bad and bas, which bar copies into TextBox8 and
' TextBox4. TextChanged handlers regroup the digits in those four amount boxes, and printing is
' passed to Form_dafaterhesbdari_a.print.
Imports System.Windows.Forms.Control
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.Data.SqlClient
Imports System
Imports System.Data
Imports System.Data.Common
Public Class Form_showdaftarroza
    ''' <summary>
    ''' SQL fragment for the status filter, rebuilt by each setgrid routine from ComboBox1; if
    ''' ComboBox1 holds none of the four expected texts, it keeps the value from the previous call.
    ''' </summary>
    Private s As String
    ''' <summary>
    ''' st holds the period range, st1 the description filter and st2 an order-by list; st4, st5 and
    ''' st6 are the matching fragments for the opening-balance queries that run before the period.
    ''' </summary>
    Private st, st1, st2, st3, st4, st5, st6 As String
    ''' <summary>
    ''' Opening sums taken before the selected range when CheckBox1 is checked, otherwise 0. They
    ''' are added to the period totals and shown by bar in TextBox8 and TextBox4.
    ''' </summary>
    Public bad, bas As Long

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal, e.g. ab'c becomes
    ''' ab''c.
    ''' </summary>
    Private Function sqlq(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Per-account summary over the date range: one row per code with a nonzero first-amount sum,
    ''' then one row per code with a nonzero second-amount sum.
    ''' </summary>
    Public Sub setgridmah()
        Dim sanadhosabrowl As DataTable
        Dim tanzilat, kol_bad, kol_bas As Double
        Dim yek As String
        Dim i As Double
        yek = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
        ' Each status option maps to a pair of sabt and sabt_gati conditions on sanad1; the last
        ' option adds no condition.
        If yek = "اسناد موقت" Then
            s = "and sanad1.sabt='True' and sanad1.sabt_gati='false'"
        ElseIf yek = "اسناد پيش نويس" Then
            s = " and sabt='false' and sanad1.sabt_gati='false'"
        ElseIf yek = "اسناد دايم" Then
            s = " and sanad1.sabt='true' and sanad1.sabt_gati='true'"
        ElseIf yek = "كليه اسناد" Then
            s = ""
        End If
        If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
            st1 = ""
        Else
            st1 = " and sanad1.sharh   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
        End If
        If Trim(Form_dafaterhesbdari_a.ComboBox2.Text) = "به ترتيب سند" Then
            st2 = "sanad1.code_s"
        Else
            st2 = "sanad1.date,sanad1.code_s  "
        End If
        sanadhosabrowl = New DataTable

        ' Each half of the UNION fills one amount column and puts '0' in the other. Expr6 ('1' or
        ' '2') plus ORDER BY Expr6, code lists all rows from the first half before the second. The
        ' hasab_kol join also accepts the row with id = 1 whatever its salmali, and HAVING keeps
        ' only the current codesalmali and nonzero sums.
        sanadhosabrowl = modPublic.objDbfunctions.FunQry("SELECT     TOP (100) PERCENT SUM(sanad2.mablag_bad) AS Expr1, '0' AS Expr5, sanad2.code, hasab_kol.name, sanad2.salmali," & _
    "    MAX(sanad1.date) AS Expr4, COUNT(sanad1.sabt) AS Expr3, COUNT(sanad1.sabt_gati) AS Expr2, '1' AS Expr6 " & _
    "FROM         sanad2 INNER JOIN   sanad1 ON sanad2.salmali = sanad1.salmali AND sanad2.code_s = sanad1.code_s and sanad1.date between '" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.tarikhta.Text) & "' " & s & st1 & " INNER JOIN  hasab_kol ON (sanad2.salmali = hasab_kol.salmali OR   hasab_kol.id = 1) AND sanad2.code = hasab_kol.code  GROUP BY sanad2.code, hasab_kol.name, sanad2.salmali  HAVING      (sanad2.salmali = '" & codesalmali & "') AND (SUM(sanad2.mablag_bad) <> 0) UNION  " & _
"SELECT     TOP (100) PERCENT '0' AS Expr1, SUM(sanad2.mablag_bas) AS Expr5, sanad2.code, hasab_kol.name, sanad2.salmali," & _
"  MAX(sanad1.date) AS Expr4, COUNT(sanad1.sabt) AS Expr3, COUNT(sanad1.sabt_gati) AS Expr2, '2' AS Expr6" & _
" FROM         sanad2 AS sanad2 INNER JOIN" & _
" sanad1 AS sanad1 ON sanad2.salmali = sanad1.salmali AND sanad2.code_s = sanad1.code_s " & _
" and sanad1.date between '" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.tarikhta.Text) & "'" & s & st1 & _
" INNER JOIN hasab_kol AS hasab_kol ON (sanad2.salmali = hasab_kol.salmali OR  hasab_kol.id = 1) AND sanad2.code = hasab_kol.code" & _
" GROUP BY sanad2.code, hasab_kol.name, sanad2.salmali" & _
" HAVING      (sanad2.salmali ='" & codesalmali & "') AND (SUM(sanad2.mablag_bas) <> 0) ORDER BY Expr6,code ", ClsFunction.DataType.DataTable)

        ' With AutoGenerateColumns off, the designer columns are bound by index: 2 and 3 to code
        ' and name, 5 and 6 to the two sums. Columns 0 and 1 stay unbound and are filled in the
        ' loop below.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = sanadhosabrowl
        DataGridView1.Columns(2).DataPropertyName = "code"
        DataGridView1.Columns(3).DataPropertyName = "name"
        DataGridView1.Columns(5).DataPropertyName = "Expr1"
        DataGridView1.Columns(6).DataPropertyName = "Expr5"
        kol_bad = 0
        kol_bas = 0
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Every row gets the ComboBox4 text and the range end date in the unbound columns.
                DataGridView1.Rows(i).Cells(0).Value = Form_dafaterhesbdari_a.ComboBox4.Text
                DataGridView1.Rows(i).Cells(1).Value = Trim(Form_dafaterhesbdari_a.tarikhta.Text)
                ' Totals are summed from the bound cells. Since each row carries a real sum in one
                ' column and '0' in the other, for rows 100/0 and 0/40 the totals come out 100 and
                ' 40.
                kol_bad = kol_bad + Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                kol_bas = kol_bas + Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
            Next

        End If
        TextBox5.Text = kol_bad
        TextBox6.Text = kol_bas
        ' Row count of the grid, which is the combined number of rows from both halves.
        TextBox10.Text = DataGridView1.Rows.Count

    End Sub

    ''' <summary>
    ''' Lists individual rows of yaft_sanad_kol within a document-number or date range, ordered by
    ''' code_s and then r, with optional opening amounts from before that range.
    ''' </summary>
    Public Sub setgridmatabeg()
        bad = 0
        bas = 0
        ' The opening query uses strict-less-than bounds (code_s < from-number, or date < start
        ' date), so it covers exactly what precedes the range used below.
        If Form_dafaterhesbdari_a.CheckBox1.Checked = True Then
            Dim yek As String
            yek = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
            If yek = "اسناد موقت" Then
                st4 = "and sabt='True' and sabt_gati='false'"
            ElseIf yek = "اسناد پيش نويس" Then
                st4 = " and sabt='false' and sabt_gati='false'"
            ElseIf yek = "اسناد دايم" Then
                st4 = " and sabt='true' and sabt_gati='true'"
            ElseIf yek = "كليه اسناد" Then
                st4 = ""
            End If
            If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
                st5 = ""
            Else
                st5 = " and sharh   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
            End If
            If Form_dafaterhesbdari_a.sndaz.Checked = True Then
                st6 = " and code_s < '" & sqlq(Form_dafaterhesbdari_a.sanadaz.Text) & "' "
            Else
                st6 = " and date <'" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' "
            End If
            ' The opening filter matches on sharh, while the period filter below matches on
            ' sharh_artical.
            bad = Val(objDbfunctions.FunQry("select sum(mablag_bad) from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
            bas = Val(objDbfunctions.FunQry("select sum(mablag_bas) from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)

        End If
        Dim yek2 As String
        yek2 = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
        If yek2 = "اسناد موقت" Then
            s = "and sabt='True' and sabt_gati='false'"
        ElseIf yek2 = "اسناد پيش نويس" Then
            s = " and sabt='false' and sabt_gati='false'"
        ElseIf yek2 = "اسناد دايم" Then
            s = " and sabt='true' and sabt_gati='true'"
        ElseIf yek2 = "كليه اسناد" Then
            s = ""
        End If
        If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
            st1 = ""
        Else
            st1 = " and sharh_artical   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
        End If
        ' sndaz switches the range between sanadaz..sanadta document numbers and
        ' TextBox2..tarikhta dates. BETWEEN includes both ends.
        If Form_dafaterhesbdari_a.sndaz.Checked = True Then
            st = " and code_s between '" & sqlq(Form_dafaterhesbdari_a.sanadaz.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.sanadta.Text) & "'"
        Else
            st = " and date between '" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.tarikhta.Text) & "'"
        End If

        If Trim(Form_dafaterhesbdari_a.ComboBox2.Text) = "به ترتيب سند" Then
            st2 = "code_s"
        Else
            st2 = "date,code_s  "
        End If
        Dim sanadhosabrowl As DataTable
        sanadhosabrowl = New DataTable
        ' Ordered by code_s and then r.
        sanadhosabrowl = modPublic.objDbfunctions.FunQry("select code_s ,date,code_hasab ,name2,sharh_artical,mablag_bad,mablag_bas from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & s & st & st1 & " order by code_s,r", ClsFunction.DataType.DataTable)

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = sanadhosabrowl
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(2).DataPropertyName = "code_hasab"
        DataGridView1.Columns(3).DataPropertyName = "name2"
        DataGridView1.Columns(4).DataPropertyName = "sharh_artical"
        DataGridView1.Columns(5).DataPropertyName = "mablag_bad"
        DataGridView1.Columns(6).DataPropertyName = "mablag_bas"
        ' Displayed total = period sum + opening sum. For example, a period sum of 500 plus bad
        ' 200 shows 700.
        TextBox5.Text = Val(objDbfunctions.FunQry("select sum(mablag_bad) from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & s & st & st1 & " ", ClsFunction.DataType.Int64).ToString) + bad
        TextBox6.Text = Val(objDbfunctions.FunQry("select sum(mablag_bas) from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & s & st & st1 & "", ClsFunction.DataType.Int64).ToString) + bas
        ' Counts distinct document numbers in the range, not the number of grid rows.
        TextBox10.Text = (objDbfunctions.FunQry("select count(distinct(code_s)) from yaft_sanad_kol where   salmali='" & codesalmali & "'  " & s & st & st1 & "", ClsFunction.DataType.Int16).ToString)
    End Sub

    ''' <summary>
    ''' Same flow as setgridmatabeg over rozname_moin, using Expr1 and Expr2 as the two amount
    ''' columns and sharh as the description in both the opening and period queries.
    ''' </summary>
    Public Sub setgridmoin()
        bad = 0
        bas = 0
        If Form_dafaterhesbdari_a.CheckBox1.Checked = True Then
            Dim yek As String
            yek = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
            If yek = "اسناد موقت" Then
                st4 = "and sabt='True' and sabt_gati='false'"
            ElseIf yek = "اسناد پيش نويس" Then
                st4 = " and sabt='false' and sabt_gati='false'"
            ElseIf yek = "اسناد دايم" Then
                st4 = " and sabt='true' and sabt_gati='true'"
            ElseIf yek = "كليه اسناد" Then
                st4 = ""
            End If
            If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
                st5 = ""
            Else
                st5 = " and sharh   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
            End If
            If Form_dafaterhesbdari_a.sndaz.Checked = True Then
                st6 = " and code_s < '" & sqlq(Form_dafaterhesbdari_a.sanadaz.Text) & "' "
            Else
                st6 = " and date <'" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' "
            End If
            bad = Val(objDbfunctions.FunQry("select sum(Expr1) from rozname_moin where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
            bas = Val(objDbfunctions.FunQry("select sum(Expr2) from rozname_moin where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)

        End If
        Dim yek2 As String
        yek2 = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
        If yek2 = "اسناد موقت" Then
            s = "and sabt='True' and sabt_gati='false'"
        ElseIf yek2 = "اسناد پيش نويس" Then
            s = " and sabt='false' and sabt_gati='false'"
        ElseIf yek2 = "اسناد دايم" Then
            s = " and sabt='true' and sabt_gati='true'"
        ElseIf yek2 = "كليه اسناد" Then
            s = ""
        End If
        If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
            st1 = ""
        Else
            st1 = " and sharh   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
        End If
        If Form_dafaterhesbdari_a.sndaz.Checked = True Then
            st = " and code_s between '" & sqlq(Form_dafaterhesbdari_a.sanadaz.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.sanadta.Text) & "'"
        Else
            st = " and date between '" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.tarikhta.Text) & "'"
        End If

        If Trim(Form_dafaterhesbdari_a.ComboBox2.Text) = "به ترتيب سند" Then
            st2 = "code_s"
        Else
            st2 = "date,code_s  "
        End If
        Dim sanadhosabrowl As DataTable
        sanadhosabrowl = New DataTable
        ' Order starts with st2 (document number, or date then document number, per ComboBox2),
        ' then expr2 and code_hasab.
        sanadhosabrowl = modPublic.objDbfunctions.FunQry("select code_s ,date,code_hasab ,name2,sharh,Expr1,Expr2 from rozname_moin where  salmali='" & codesalmali & "'  " & s & st & st1 & " order by " & st2 & ",expr2,code_hasab", ClsFunction.DataType.DataTable)

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = sanadhosabrowl
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(2).DataPropertyName = "code_hasab"
        DataGridView1.Columns(3).DataPropertyName = "name2"
        DataGridView1.Columns(4).DataPropertyName = "sharh"
        DataGridView1.Columns(5).DataPropertyName = "Expr1"
        DataGridView1.Columns(6).DataPropertyName = "Expr2"
        ' Period sums plus the opening amounts in bad and bas; the count box gets distinct code_s
        ' values.
        TextBox5.Text = Val(objDbfunctions.FunQry("select sum(Expr1) from rozname_moin where  salmali='" & codesalmali & "'  " & s & st & st1 & " ", ClsFunction.DataType.Int64).ToString) + bad
        TextBox6.Text = Val(objDbfunctions.FunQry("select sum(Expr2) from rozname_moin where  salmali='" & codesalmali & "'  " & s & st & st1 & "", ClsFunction.DataType.Int64).ToString) + bas
        TextBox10.Text = (objDbfunctions.FunQry("select count(distinct(code_s)) from rozname_moin where   salmali='" & codesalmali & "'  " & s & st & st1 & "", ClsFunction.DataType.Int16).ToString)

    End Sub

    ''' <summary>
    ''' Same flow over daftarrozname, with Expr1 and Expr3 as the amounts and code and name as the
    ''' account columns.
    ''' </summary>
    Public Sub setgridkol()
        bad = 0
        bas = 0
        If Form_dafaterhesbdari_a.CheckBox1.Checked = True Then
            Dim yek As String
            yek = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
            If yek = "اسناد موقت" Then
                st4 = "and sabt='True' and sabt_gati='false'"
            ElseIf yek = "اسناد پيش نويس" Then
                st4 = " and sabt='false' and sabt_gati='false'"
            ElseIf yek = "اسناد دايم" Then
                st4 = " and sabt='true' and sabt_gati='true'"
            ElseIf yek = "كليه اسناد" Then
                st4 = ""
            End If
            If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
                st5 = ""
            Else
                st5 = " and sharh   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
            End If
            If Form_dafaterhesbdari_a.sndaz.Checked = True Then
                st6 = " and code_s < '" & sqlq(Form_dafaterhesbdari_a.sanadaz.Text) & "' "
            Else
                st6 = " and date <'" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' "
            End If
            bad = Val(objDbfunctions.FunQry("select sum(Expr1) from daftarrozname where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
            bas = Val(objDbfunctions.FunQry("select sum(Expr3) from daftarrozname where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)

        End If
        Dim yek2 As String
        yek2 = Trim(Form_dafaterhesbdari_a.ComboBox1.Text)
        If yek2 = "اسناد موقت" Then
            s = "and sabt='True' and sabt_gati='false'"
        ElseIf yek2 = "اسناد پيش نويس" Then
            s = " and sabt='false' and sabt_gati='false'"
        ElseIf yek2 = "اسناد دايم" Then
            s = " and sabt='true' and sabt_gati='true'"
        ElseIf yek2 = "كليه اسناد" Then
            s = ""
        End If
        If Form_dafaterhesbdari_a.TextBox5.Text = "" Then
            st1 = ""
        Else
            st1 = " and sharh   like '%" & sqlq(Trim(Form_dafaterhesbdari_a.TextBox5.Text)) & "%'"
        End If
        If Form_dafaterhesbdari_a.sndaz.Checked = True Then
            st = " and code_s between '" & sqlq(Form_dafaterhesbdari_a.sanadaz.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.sanadta.Text) & "'"
        Else
            st = " and date between '" & sqlq(Form_dafaterhesbdari_a.TextBox2.Text) & "' and '" & sqlq(Form_dafaterhesbdari_a.tarikhta.Text) & "'"
        End If

        If Trim(Form_dafaterhesbdari_a.ComboBox2.Text) = "به ترتيب سند" Then
            st2 = "code_s"
        Else
            st2 = "date,code_s  "
        End If
        Dim sanadhosabrowl As DataTable
        sanadhosabrowl = New DataTable
        ' Sorted by st2 and then expr2, which is not one of the selected columns.
        sanadhosabrowl = modPublic.objDbfunctions.FunQry("select code_s ,date,code ,name,sharh,Expr1,Expr3 from daftarrozname where  salmali='" & codesalmali & "'  " & s & st & st1 & " order by " & st2 & ",expr2", ClsFunction.DataType.DataTable)

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = sanadhosabrowl
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(2).DataPropertyName = "code"
        DataGridView1.Columns(3).DataPropertyName = "name"
        DataGridView1.Columns(4).DataPropertyName = "sharh"
        DataGridView1.Columns(5).DataPropertyName = "Expr1"
        DataGridView1.Columns(6).DataPropertyName = "Expr3"
        TextBox5.Text = Val(objDbfunctions.FunQry("select sum(Expr1) from daftarrozname where  salmali='" & codesalmali & "'  " & s & st & st1 & " ", ClsFunction.DataType.Int64).ToString) + bad
        TextBox6.Text = Val(objDbfunctions.FunQry("select sum(Expr3) from daftarrozname where  salmali='" & codesalmali & "'  " & s & st & st1 & "", ClsFunction.DataType.Int64).ToString) + bas
        TextBox10.Text = (objDbfunctions.FunQry("select count(distinct(code_s)) from daftarrozname where   salmali='" & codesalmali & "'  " & s & st & st1 & "", ClsFunction.DataType.Int16).ToString)

    End Sub

    ''' <summary>
    ''' Clears the grid and all five result boxes before bar refills them, so values from an earlier
    ''' showing do not linger.
    ''' </summary>
    Private Sub Form_showdaftarroz_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        DataGridView1.DataSource = Nothing
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox10.Text = ""
        TextBox8.Text = ""
        TextBox4.Text = ""
        Dim DataGridViewCellStyleb1 As New DataGridViewCellStyle
        DataGridViewCellStyleb1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyleb1
        نمایشToolStripMenuItem.Visible = True
        Call bar()
        ' When ComboBox3 holds its third item, the count label and box are hidden, along with the
        ' menu item that opens a document.
        If Trim(Form_dafaterhesbdari_a.ComboBox3.Text) = Trim(Form_dafaterhesbdari_a.ComboBox3.Items(2)) Then
            Label2.Visible = False
            TextBox10.Visible = False
            نمایشToolStripMenuItem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Commas are stripped before Val, because Val stops at the first non-numeric character
    ''' ("1,234" would give 1). The number is then regrouped, e.g. 1234567 becomes 1,234,567 under a
    ''' comma-grouping culture. Setting Text here raises TextChanged again, but the second pass
    ''' produces the same string.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    ''' <summary>
    ''' Entering any of these boxes moves focus to the grid, so the result boxes cannot be typed
    ''' into.
    ''' </summary>
    Private Sub TextBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter, TextBox2.Enter, TextBox3.Enter, TextBox5.Enter, TextBox6.Enter, TextBox7.Enter, TextBox10.Enter, TextBox4.Enter, TextBox8.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Routes ComboBox3 to the matching setgrid routine, then shows bad and bas. The monthly
    ''' routine never resets them, so they are zeroed here; otherwise stale opening amounts would
    ''' appear.
    ''' </summary>
    Private Sub bar()
        Dim jellomkol As String
        jellomkol = Trim(Form_dafaterhesbdari_a.ComboBox3.Text)
        If jellomkol = "سطح كل" Then
            Call setgridkol()
        ElseIf jellomkol = "سطح معين" Then
            Call setgridmoin()
        ElseIf jellomkol = "مطابق با رديف سند" Then
            Call setgridmatabeg()
        ElseIf jellomkol = "ماهيانه" Then
            Call setgridmah()
            bad = 0
            bas = 0
            TextBox8.Text = ""
            TextBox4.Text = ""
        End If
        ' If ComboBox3 matched no option, these show whatever bad and bas held from the previous
        ' run.
        TextBox8.Text = bad
        TextBox4.Text = bas
    End Sub
    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Form_sanada as a modal dialog for the document number in column 0 of the current row.
    ''' Any exception, such as having no current row, is swallowed.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            If Trim(Form_dafaterhesbdari_a.ComboBox3.Text) <> Trim(Form_dafaterhesbdari_a.ComboBox3.Items(2)) Then

                ' The visibility check keeps an already open Form_sanada from being shown again.
                If Form_sanada.Visible = False Then
                    Form_sanada.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_sanada.ShowDialog()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hides every row whose column 7 value is False.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Me.DataGridView1.Rows.Count > 0 Then
                For I = 0 To Me.DataGridView1.Rows.Count - 1
                    If Me.DataGridView1.Rows(I).Cells(7).Value = False Then
                        ' The current cell is cleared first, because DataGridView refuses to hide
                        ' the row that holds the current cell.
                        Me.DataGridView1.CurrentCell = Nothing
                        Me.DataGridView1.Rows(I).Visible = False
                    End If

                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opposite filter: hides every row whose column 7 value is not False. Errors are swallowed.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Me.DataGridView1.Rows.Count > 0 Then
                For I = 0 To Me.DataGridView1.Rows.Count - 1
                    If Me.DataGridView1.Rows(I).Cells(7).Value <> False Then
                        Me.DataGridView1.CurrentCell = Nothing
                        Me.DataGridView1.Rows(I).Visible = False
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and totals from a fresh query. Unlike bar, it leaves TextBox8 and TextBox4
    ''' as they were.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick, DataGridView1.ColumnHeaderMouseDoubleClick
        Dim jellomkol As String
        jellomkol = Trim(Form_dafaterhesbdari_a.ComboBox3.Text)
        If jellomkol = "سطح كل" Then
            Call setgridkol()
        ElseIf jellomkol = "سطح معين" Then
            Call setgridmoin()
        ElseIf jellomkol = "مطابق با رديف سند" Then
            Call setgridmatabeg()
        ElseIf jellomkol = "ماهيانه" Then
            Call setgridmah()
        End If
    End Sub

    ''' <summary>
    ''' Same comma-strip and regroup as the TextBox5 handler.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    ''' <summary>
    ''' Same comma-strip and regroup as the TextBox5 handler.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        TextBox8.Text = Format(Val(Replace(TextBox8.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    ''' <summary>
    ''' Printing is handled by Form_dafaterhesbdari_a.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call Form_dafaterhesbdari_a.print()
    End Sub

    ''' <summary>
    ''' Reruns the query with the current filter values from Form_dafaterhesbdari_a.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Call bar()

    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click, ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Key code 117 is F6; pressing it in any of these controls prints through
    ''' Form_dafaterhesbdari_a.
    ''' </summary>
    Private Sub ButtonX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, ButtonX1.KeyUp, BindingNavigator1.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, TextBox2.KeyUp, TextBox10.KeyUp, TextBox1.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp
        If e.KeyCode = 117 Then
            Call Form_dafaterhesbdari_a.print()
        End If
    End Sub

End Class
