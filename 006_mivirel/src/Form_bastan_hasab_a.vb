' A WinForms form that builds two trial-balance style grids from the ledger view yaft_sanad_kol
' for the current fiscal year (codesalmali). bar fills DataGridView1 from accounts 600–899, plus
' optional accounts taken from pish_farz rows r=4 and r=5, and puts the balancing difference into
' TextBox1–6. bar1 fills DataGridView2 from accounts 101–599 and 900–999. form_show resets the
' form and default dates, and it runs each time the form is shown. The procedures share
' module-level fields such as m, dtab2–dtab6, s, sumbad and sumbas, so each overwrites what the
' others left behind.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form_bastan_hasab_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    ''' <summary>
    ''' Resets the six difference boxes and the rows of DataGridView1. bar calls this first so that
    ''' totals from a previous run are not carried into the new one.
    ''' </summary>
    Private Sub ne()
        TextBox1.Clear()
        TextBox2.Clear()

        TextBox3.Clear()
        TextBox4.Clear()

        TextBox5.Clear()
        TextBox6.Clear()
        ' Any exception raised while clearing the rows is ignored, so the reset still finishes.
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets both tabs and both date boxes, then calls setgrid1 and setgrid2. Both date boxes are
    ''' cleared here, before the checks below that refill them.
    ''' </summary>
    Public Sub form_show()
        ' m holds -1 while TabItem1 is selected and is set to 1 afterwards.
        m = -1
        TabControl1.SelectedTab = TabItem1
        m = 1

        TextBox10.Clear()
        TextBox11.Clear()
        ne()
        TextBox13.Clear()
        TextBox12.Clear()

        setgrid1()
        setgrid2()

        ' If the converted Shamsi text is not a date, the box takes the latest sanad1 date of the
        ' fiscal year. When there is no such date, it takes Form_main.data1.
        If IsDate(ShamsiToMiladi(TextBox12.Text)) = False Then
            dtab4 = objDbfunctions.FunQry("select  max(date) from  sanad1 where    salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
            If dtab4.Rows.Count > 0 AndAlso Trim(dtab4.Rows(0).Item(0).ToString) <> "" Then
                TextBox12.Text = Trim(dtab4.Rows(0).Item(0).ToString)
            Else
                TextBox12.Text = Form_main.data1
            End If
            TextBox12.Focus()
        End If
        ' Repeats the same fallback for TextBox13. This runs one more max(date) query into dtab4.
        If IsDate(ShamsiToMiladi(TextBox13.Text)) = False Then
            dtab4 = objDbfunctions.FunQry("select  max(date) from  sanad1 where    salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
            If dtab4.Rows.Count > 0 AndAlso Trim(dtab4.Rows(0).Item(0).ToString) <> "" Then
                TextBox13.Text = Trim(dtab4.Rows(0).Item(0).ToString)
            Else
                TextBox13.Text = Form_main.data1
            End If
            TextBox13.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sets m to -1 on load, before Shown calls form_show.
    ''' </summary>
    Private Sub Form_bastan_hasab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m = -1
    End Sub
    ''' <summary>
    ''' Shown runs after Load, so form_show here works on controls that are already built.
    ''' </summary>
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        form_show()

        ' This runs after form_show, so it takes focus back from the date box that form_show
        ' focused.
        Me.ActiveControl = DataGridView1
        Dim Style As New DataGridViewCellStyle
        Style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = Style
        DataGridView2.AlternatingRowsDefaultCellStyle = Style
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills DataGridView1 with closing amounts and computes the difference between the two
    ''' columns. Every error is swallowed, so a failure can leave the grid only partly filled.
    ''' </summary>
    Public Sub bar()
        Try
            ' Deletes every row of mablag_kala before any other step, with no filter on the fiscal
            ' year.
            objDbfunctions.FunQry(" delete from mablag_kala ", ClsFunction.DataType.DataTable)
            ne()

            Dim _dtab1 As DataTable
            ' pish_farz row r=4 names one extra account whose ledger lines join the 600–899 query
            ' through s. Row r=5 names the account that receives the mab_kardaks1 amount.
            dtab2 = objDbfunctions.FunQry("select  code2  from  pish_farz where r=4    and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
            dtab3 = objDbfunctions.FunQry("select  code2  from  pish_farz where r=5 and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
            If dtab2.Rows.Count > 0 Then
                ' Val strips the code to a number before it is prefixed with 110. For example,
                ' "05" becomes 5, which gives account "1105".
                s = " or (code_hasab='110" & Trim(Val(dtab2.Rows(0).Item(0).ToString)) & "') "
            Else
                s = ""
            End If
            Dim mb_kar_ka As Double = 0
            If dtab3.Rows.Count > 0 Then
                ' These two calls must run before mab_kardaks1 is read. Their results are only
                ' picked up through that query.
                Form_gozaresh_Anbardaria.new1()
                Form_gozaresh_Anbardaria.hasab()
                _dtab1 = New DataTable
                _dtab1 = objDbfunctions.FunQry("SELECT    Expr1 FROM mab_kardaks1  ", ClsFunction.DataType.DataTable)
                mb_kar_ka = 0
                If _dtab1.Rows.Count > 0 Then
                    mb_kar_ka = Val(_dtab1.Rows(0).Item(0).ToString)
                End If
            End If
            If dtab3.Rows.Count > 0 Then
                ' If hasab_moein has no matching name, the row is added with an empty name.
                dtab6 = objDbfunctions.FunQry("select name2   from hasab_moein where code1=110 and code2=" & Trim(Val(dtab3.Rows(0).Item(0).ToString)) & " and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
                Dim name6 As String = ""
                If dtab6.Rows.Count > 0 Then name6 = Trim(dtab6.Rows(0).Item(0).ToString)
                ' A zero amount adds no row. A negative amount goes to column 3 and a positive
                ' amount to column 2, both as absolute values.
                If mb_kar_ka < 0 Then
                    DataGridView1.Rows.Add("110" & Trim(Val(dtab3.Rows(0).Item(0).ToString)), name6, 0.0, Math.Abs(mb_kar_ka))
                End If
                If mb_kar_ka > 0 Then
                    DataGridView1.Rows.Add("110" & Trim(Val(dtab3.Rows(0).Item(0).ToString)), name6, Math.Abs(mb_kar_ka), 0.0)
                End If
            End If

            ' Each account's net balance is sum(mablag_bad) − sum(mablag_bas). A positive net goes
            ' to column 3 and a negative net to column 2, so each balance is reversed. For
            ' example, a net debit of 500 becomes a row with 0 in column 2 and 500 in column 3.
            ' Accounts that net to zero are skipped.
            dtab4 = objDbfunctions.FunQry("select  code_hasab,name2 ,sum(mablag_bad)-sum(mablag_bas) as sum  from yaft_sanad_kol where    ((code>='600' and code<='899') " & s & " ) and salmali='" & codesalmali & "' GROUP BY code,code2,code_hasab,name2 order by code,code2", ClsFunction.DataType.DataTable)
            If dtab4.Rows.Count > 0 Then
                For i As Integer = 0 To dtab4.Rows.Count - 1
                    If Val(dtab4.Rows(i).Item(2).ToString) > 0 Then
                        DataGridView1.Rows.Add(Trim(dtab4.Rows(i).Item(0).ToString), Trim(dtab4.Rows(i).Item(1).ToString), 0.0, Math.Abs(CDbl(dtab4.Rows(i).Item(2).ToString)))
                    End If
                    If Val(dtab4.Rows(i).Item(2).ToString) < 0 Then
                        DataGridView1.Rows.Add(Trim(dtab4.Rows(i).Item(0).ToString), Trim(dtab4.Rows(i).Item(1).ToString), Math.Abs(CDbl(dtab4.Rows(i).Item(2).ToString)), 0.0)
                    End If
                Next

            End If

            ' The sort runs after both sources are added, so the r=5 row is placed among the
            ' ledger rows by the sort column.
            DataGridView1.Sort(DataGridViewTextBoxColumn2, System.ComponentModel.ListSortDirection.Ascending)
            sumbad = 0
            ' Column 2 is totalled into sumbad and column 3 into sumbas.
            For jj As Integer = 0 To DataGridView1.Rows.Count - 1
                sumbad = sumbad + Val(DataGridView1.Rows(jj).Cells(2).Value)
            Next
            sumbas = 0
            For jj As Integer = 0 To DataGridView1.Rows.Count - 1
                sumbas = sumbas + Val(DataGridView1.Rows(jj).Cells(3).Value)
            Next

            TextBox7.Text = sumbad
            TextBox8.Text = sumbas
            TextBox9.Text = sumbad - sumbas


            ' The difference is written only to the side that is short. For example, with sumbad =
            ' 300 and sumbas = 800, the value 500 goes into TextBox3, TextBox6 and TextBox1. When
            ' the two totals are equal, all six boxes stay empty after ne.
            If sumbad > sumbas Then
                TextBox4.Text = sumbad - sumbas
                TextBox5.Text = sumbad - sumbas
                TextBox2.Text = sumbad - sumbas
            End If
            If sumbad < sumbas Then
                TextBox3.Text = sumbas - sumbad
                TextBox6.Text = sumbas - sumbad
                TextBox1.Text = sumbas - sumbad
            End If
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        Try


            ' Each cell goes through Val and is added to a Decimal, so fractional amounts are
            ' carried into the totals.
            Dim sum_bad As Decimal = 0
            Dim sum_bas As Decimal = 0
            If DataGridView1.Rows.Count > 0 Then
                For i As Long = 0 To DataGridView1.Rows.Count - 1
                    sum_bad = sum_bad + Val(DataGridView1.Rows(i).Cells(2).Value.ToString)
                    sum_bas = sum_bas + Val(DataGridView1.Rows(i).Cells(3).Value.ToString)
                Next
            Else
                sum_bad = 0
                sum_bas = 0
            End If

            ' Commas are removed before CDbl, so grouped numbers such as "1,200" are added as
            ' 1200.
            sum_bad1.Text = sum_bad + CDbl(Replace(Trim(TextBox1.Text), ",", "")) + CDbl(Replace(Trim(TextBox3.Text), ",", "")) + CDbl(Replace(Trim(TextBox5.Text), ",", ""))
            sum_bas1.Text = sum_bas + CDbl(Replace(Trim(TextBox2.Text), ",", "")) + CDbl(Replace(Trim(TextBox4.Text), ",", "")) + CDbl(Replace(Trim(TextBox6.Text), ",", ""))

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as bar for the balance-sheet ranges, 101–599 and 900–999, into
    ''' DataGridView2. It does not touch the difference boxes.
    ''' </summary>
    Private Sub bar1()
        Try
            Try
                DataGridView2.Rows.Clear()
            Catch ex As Exception
            End Try
            dtab = objDbfunctions.FunQry("select  code_hasab,name2 ,sum(mablag_bad)-sum(mablag_bas) as sum ,code,code2  from yaft_sanad_kol where  ( (code>='101' and code<='599') or (code>='900' and code<='999'))      and salmali='" & codesalmali & "' GROUP BY code,code2,code_hasab,name2 order by code,code2", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                For i As Integer = 0 To dtab.Rows.Count - 1
                    ' This uses the same sign rule as bar. A positive net goes to column 3, a
                    ' negative net goes to column 2, and a zero net is dropped.
                    If Val(dtab.Rows(i).Item(2).ToString) > 0 Then
                        DataGridView2.Rows.Add(Trim(dtab.Rows(i).Item(0).ToString), Trim(dtab.Rows(i).Item(1).ToString), 0.0, Math.Abs(CDbl(dtab.Rows(i).Item(2).ToString)))
                    End If
                    If Val(dtab.Rows(i).Item(2).ToString) < 0 Then
                        DataGridView2.Rows.Add(Trim(dtab.Rows(i).Item(0).ToString), Trim(dtab.Rows(i).Item(1).ToString), Math.Abs(CDbl(dtab.Rows(i).Item(2).ToString)), 0.0)
                    End If
                Next
            End If
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        Try

            ' Here the sums are Long values. Each running total is converted back to Long after
            ' every addition, so fractions are rounded away at each step.
            Dim sum_bad As Long = 0
            Dim sum_bas As Long = 0
            If DataGridView2.Rows.Count > 0 Then
                For i As Long = 0 To DataGridView2.Rows.Count - 1
                    sum_bad = sum_bad + Val(DataGridView2.Rows(i).Cells(2).Value.ToString)
                    sum_bas = sum_bas + Val(DataGridView2.Rows(i).Cells(3).Value.ToString)
                Next
            Else
                sum_bad = 0
                sum_bas = 0
            End If
            sum_bad2.Text = sum_bad
            sum_bas2.Text = sum_bas
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Entering any of the six difference boxes sends focus straight to DataGridView1, so those
    ''' boxes are never focused for typing.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter, TextBox5.Enter, TextBox4.Enter, TextBox3.Enter, TextBox2.Enter, TextBox1.Enter
        Me.ActiveControl = DataGridView1
    End Sub

End Class
