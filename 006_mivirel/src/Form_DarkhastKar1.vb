' Builds a printable report from the rows in DataGridView1, adds signer titles and names that are
' valid on the date in TextBox2, and shows it modally in Form_gozaresh. ToolStripButton3_Click
' only prints once TextBox10 holds a positive value, and it picks one of three layouts from the
' organization name. The t3 and t5 text boxes take an account code, look it up in hasab_moein for
' the current codesalmali, and write the matching name to t4 or t6. The split code parts go to the
' Code fields. A chain of KeyDown handlers moves focus through tt1, tt2 and t3, and Enter in t3
' calls sabt1 once t4 has a name.
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_DarkhastKar1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents tt1 As System.Windows.Forms.TextBox
    Friend WithEvents tt2 As System.Windows.Forms.TextBox
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Integer parts of the account resolved from t3, taken from columns 0 and 1 of the matching
    ''' hasab_moein row; t3_TextChanged resets both to 0 before each lookup, so 0 means no match.
    ''' </summary>
    Private Code1D As Integer
    Private Code2D As Integer
    ''' <summary>
    ''' Same pair for the account typed in t5, kept up to date by t5_TextChanged.
    ''' </summary>
    Private Code1M As Integer
    Private Code2M As Integer
    ''' <summary>
    ''' Layout used for the two municipality names tested first in ToolStripButton3_Click; signature
    ''' slots are filled in the order storekeeper, second signer, third signer.
    ''' </summary>
    Private Sub print2()
        Dim Date1 As String
        ' The four column names and types are the schema the report binds to through
        ' SetDataSource, so they must match the report's fields.
        Dim DT As New DataTable
        DT.Columns.Add("Sharh", GetType(String))
        DT.Columns.Add("Tadad", GetType(Decimal))
        DT.Columns.Add("MahalMasraf", GetType(String))
        DT.Columns.Add("Vahed", GetType(String))
        Dim Row As Integer
        Dim samat1, samat2, samat3, samat4 As String
        Dim name1, name2, name3, name4 As String
        If Me.DataGridView1.Rows.Count > 0 Then
            For Row = 0 To DataGridView1.Rows.Count - 1
                ' Grid cell 2 goes to Sharh, cell 4 to Tadad through Val, cell 3 to MahalMasraf
                ' and cell 7 to Vahed; Val turns "12.5" into 12.5 and non-numeric text into 0.
                DT.Rows.Add(DataGridView1.Rows(Row).Cells(2).Value.ToString.Trim, Val(DataGridView1.Rows(Row).Cells(4).Value.ToString.Trim), DataGridView1.Rows(Row).Cells(3).Value.ToString.Trim, DataGridView1.Rows(Row).Cells(7).Value.ToString.Trim)
            Next
        End If
        Dim rpt As New SoratMasraf1
        rpt.SetDataSource(DT)
        Dim samatanbardar As String = ""
        Dim samatdoum As String = ""
        Dim samatsevom As String = ""
        Dim name_woman As String = ""
        Dim nameanbardar As String = ""
        Dim namedoum As String = ""
        Dim namesevom As String = ""
        Dim name_mamooriat As String = ""
        rpt.SetParameterValue("TadadAshar", TadadAshar)
        rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        ' Doubling single quotes keeps the date text inside the SQL string literal it is pasted
        ' into.
        Date1 = Replace(Me.TextBox2.Text, "'", "''")
        ' Selects the signer whose date_as to date_ta range covers Date1 for this role, with every
        ' code column equal to '0'; the comparison is textual, so it orders correctly only for
        ' equal-width, zero-padded dates.
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'انباردار' " & _
                                        " and code_a='0' " & _
                                        " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        ' Only the first returned row is used, and if no row matches, the title and name stay
        ' empty strings, so the report prints a blank slot instead of failing.
        If DT.Rows.Count > 0 Then
            samatanbardar = Trim(DT.Rows(0).Item(0).ToString())
            nameanbardar = Trim(DT.Rows(0).Item(1).ToString())
        End If
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'دوم' " & _
                   " and code_a='0' " & _
                    " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samatdoum = Trim(DT.Rows(0).Item(0).ToString())
            namedoum = Trim(DT.Rows(0).Item(1).ToString())
        End If
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'سوم' " & _
                   " and code_a='0' " & _
                    " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samatsevom = Trim(DT.Rows(0).Item(0).ToString())
            namesevom = Trim(DT.Rows(0).Item(1).ToString())
        End If
        rpt.SetParameterValue("samat1", samatanbardar)
        rpt.SetParameterValue("name1", nameanbardar)
        rpt.SetParameterValue("samat2", samatdoum)
        rpt.SetParameterValue("name2", namedoum)
        rpt.SetParameterValue("samat3", samatsevom)
        rpt.SetParameterValue("name3", namesevom)
        ' name_mamooriat is never assigned, so the name4 parameter is always an empty string.
        rpt.SetParameterValue("name4", name_mamooriat)
        rpt.SetParameterValue("name_shahrdari", nameshekat)
        rpt.SetParameterValue("sh", Me.TextBox1.Text)
        rpt.SetParameterValue("Date", Me.TextBox2.Text)
        ' Any exception from setting showemza3 is swallowed, so a layout without that parameter
        ' still reaches the viewer.
        Try
            rpt.SetParameterValue("showemza3", 0)
        Catch ex As Exception
        End Try
        ' ShowDialog blocks until the viewer is closed; the report object is handed over before
        ' the form opens.
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        My.Forms.Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Layout for the municipality checked second in ToolStripButton3_Click. The third
    ''' signature slot is read with the procurement role value.
    ''' </summary>
    Private Sub printzenvaza()
        Dim Date1 As String
        Dim DT As New DataTable
        DT.Columns.Add("Sharh", GetType(String))
        DT.Columns.Add("Tadad", GetType(Decimal))
        DT.Columns.Add("MahalMasraf", GetType(String))
        DT.Columns.Add("Vahed", GetType(String))
        Dim Row As Integer
        Dim samat1, samat2, samat3, samat4 As String
        Dim name1, name2, name3, name4 As String
        ' The grid-to-table mapping is the same as in print2, with no per-row exception handling.
        If Me.DataGridView1.Rows.Count > 0 Then
            For Row = 0 To DataGridView1.Rows.Count - 1
                DT.Rows.Add(DataGridView1.Rows(Row).Cells(2).Value.ToString.Trim, Val(DataGridView1.Rows(Row).Cells(4).Value.ToString.Trim), DataGridView1.Rows(Row).Cells(3).Value.ToString.Trim, DataGridView1.Rows(Row).Cells(7).Value.ToString.Trim)
            Next
        End If
        ' Unlike the other two layouts, the third slot here is looked up with the procurement role
        ' and the second slot with the second-signer role.
        Dim rpt As New SoratMasrafZenvaza
        rpt.SetDataSource(DT)
        Dim samatanbardar As String = ""
        Dim samatdoom As String = ""
        Dim SamatTadarokat As String = ""
        Dim name_woman As String = ""
        Dim nameanbardar As String = ""
        Dim nameDoom As String = ""
        Dim NameTadarokat As String = ""
        Dim name_mamooriat As String = ""
        rpt.SetParameterValue("TadadAshar", TadadAshar)
        rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        Date1 = Replace(Me.TextBox2.Text, "'", "''")
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'انباردار' " & _
                                        " and code_a='0' " & _
                                        " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samatanbardar = Trim(DT.Rows(0).Item(0).ToString())
            nameanbardar = Trim(DT.Rows(0).Item(1).ToString())
        End If
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'دوم' " & _
                    " and code_a='0' " & _
                    " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samatdoom = Trim(DT.Rows(0).Item(0).ToString())
            nameDoom = Trim(DT.Rows(0).Item(1).ToString())
        End If
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'تدارکات' " & _
                    " and code_a='0' " & _
                    " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            SamatTadarokat = Trim(DT.Rows(0).Item(0).ToString())
            NameTadarokat = Trim(DT.Rows(0).Item(1).ToString())
        End If
        rpt.SetParameterValue("samat1", samatanbardar)
        rpt.SetParameterValue("name1", nameanbardar)
        rpt.SetParameterValue("samat2", samatdoom)
        rpt.SetParameterValue("name2", nameDoom)
        rpt.SetParameterValue("samat3", SamatTadarokat)
        rpt.SetParameterValue("name3", NameTadarokat)
        rpt.SetParameterValue("name4", name_mamooriat)
        rpt.SetParameterValue("name_shahrdari", nameshekat)
        rpt.SetParameterValue("sh", Me.TextBox1.Text)
        rpt.SetParameterValue("Date", Me.TextBox2.Text)
        Try
            rpt.SetParameterValue("showemza3", 0)
        Catch ex As Exception
        End Try
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        My.Forms.Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Checks that the record is saved, then sends two municipality names to print2 and a third to
    ''' printzenvaza. Every other name falls through to the general SoratMasraf layout built below.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Val of an empty box is 0 and of "-1" is -1, so both count as not saved and stop the
        ' print here.
        If Val(TextBox10.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The comparison is against nameshekat, which is also sent to the report as
        ' name_shahrdari.
        If nameshekat = "شهرداری brinero" Or nameshekat = "شهرداری velmevia" Then
            call print2()
            exit sub
        End If
        ' This branch reads Fensaro.set_data.name_shercat rather than nameshekat, so the two
        ' values decide routing independently.
        If Fensaro.set_data.name_shercat = "شهرداری beldezo" Then
            Call printzenvaza()
            Exit Sub
        End If
        Dim Date1 As String
        Dim DT As New DataTable
        DT.Columns.Add("Sharh", GetType(String))
        DT.Columns.Add("Tadad", GetType(Decimal))
        DT.Columns.Add("MahalMasraf", GetType(String))
        DT.Columns.Add("Vahed", GetType(String))
        Dim Row As Integer
        Dim samat1, samat2, samat3, samat4 As String
        Dim name1, name2, name3, name4 As String
        Dim vahed As String
        If Me.DataGridView1.Rows.Count > 0 Then
            For Row = 0 To DataGridView1.Rows.Count - 1
                ' A row whose cell holds Nothing throws on ToString and is skipped whole, because
                ' the exception happens before DT.Rows.Add runs.
                Try
                    vahed = DataGridView1.Rows(Row).Cells(7).Value.ToString.Trim
                    DT.Rows.Add(DataGridView1.Rows(Row).Cells(2).Value.ToString.Trim, Val(DataGridView1.Rows(Row).Cells(4).Value.ToString.Trim), DataGridView1.Rows(Row).Cells(3).Value.ToString.Trim, DataGridView1.Rows(Row).Cells(7).Value.ToString.Trim)
                Catch ex As Exception
                End Try
            Next
        End If
        ' General layout; besides the three signer slots it also takes the shobe and Mahal
        ' parameters, which are sent as empty strings.
        Dim rpt As New SoratMasraf
        rpt.SetDataSource(DT)
        Dim samatanbardar As String = ""
        Dim samatdoum As String = ""
        Dim samatsevom As String = ""
        Dim samattadarokat As String = ""
        Dim name_woman As String = ""
        Dim nameanbardar As String = ""
        Dim namedoum As String = ""
        Dim namesevom As String = ""
        Dim nametadarokat As String = ""
        Dim name_mamooriat As String = ""
        rpt.SetParameterValue("TadadAshar", TadadAshar)
        rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        Date1 = Replace(Me.TextBox2.Text, "'", "''")
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'انباردار' " & _
                                       " and code_a='0' " & _
                                       " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                        " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samatanbardar = Trim(DT.Rows(0).Item(0).ToString())
            nameanbardar = Trim(DT.Rows(0).Item(1).ToString())
        End If
        ' In this layout the procurement signer fills slot 2 and the third signer fills slot 3,
        ' which differs from print2.
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'تدارکات' " & _
                   " and code_a='0' " & _
                    " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samattadarokat = Trim(DT.Rows(0).Item(0).ToString())
            nametadarokat = Trim(DT.Rows(0).Item(1).ToString())
        End If
        DT = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Date1 + "' and date_ta>='" + Date1 + "' and amzakonade=N'سوم' " & _
                   " and code_a='0' " & _
                    " and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' " & _
                                         " ", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            samatsevom = Trim(DT.Rows(0).Item(0).ToString())
            namesevom = Trim(DT.Rows(0).Item(1).ToString())
        End If
        rpt.SetParameterValue("samat1", samatanbardar)
        rpt.SetParameterValue("name1", nameanbardar)
        rpt.SetParameterValue("samat2", samattadarokat)
        rpt.SetParameterValue("name2", nametadarokat)
        rpt.SetParameterValue("samat3", samatsevom)
        rpt.SetParameterValue("name3", namesevom)
        rpt.SetParameterValue("name4", name_mamooriat)
        rpt.SetParameterValue("name_shahrdari", nameshekat)
        rpt.SetParameterValue("shobe", "")
        rpt.SetParameterValue("Mahal", "")
        rpt.SetParameterValue("sh", Me.TextBox1.Text)
        rpt.SetParameterValue("Date", Me.TextBox2.Text)
        ' The call to rep_set.seting always passes the date and the third-signer role. For one
        ' organization name it passes an empty string where the others pass the second-signer
        ' role.
        If Fensaro.set_data.name_shercat = "شهرداری alvira" Then
            rep_set.seting(rpt, Me.TextBox2.Text, "", "", "سوم")
        Else
            rep_set.seting(rpt, Me.TextBox2.Text, "", "دوم", "سوم")
        End If
        Try
            rpt.SetParameterValue("showemza3", 0)
        Catch ex As Exception

        End Try
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        My.Forms.Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reformats the amount with thousands separators on every edit; for example, "12345" becomes
    ''' "12,345". Because every placeholder is #, a zero value formats to an empty string.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim stxt As String
        stxt = TextBox4.Text
        ' Setting Text raises this event again, but commas are stripped before Val, so the second
        ' pass gives the same text and the recursion stops.
        TextBox4.Text = Format(Val(Replace(stxt, ",", "")), "###,###,###,###,###,###")
        ' Moves the caret to the end so typing continues after the reformatted digits.
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Opens Form_zamayemD1 for the current number with Noe "2", but only once TextBox10 shows the
    ''' record is saved, meaning it is not blank and not "-1".
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Trim(TextBox10.Text) = "" Or Trim(TextBox10.Text) = "-1" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Val normalises the number; for example, " 0042" is passed as "42" and non-numeric text
        ' as "0".
        My.Forms.Form_zamayemD1.code_sform = CStr(Val(TextBox1.Text))
        My.Forms.Form_zamayemD1.Noe = "2"
        My.Forms.Form_zamayemD1.ShowDialog()
        ' After Dispose, the next My.Forms access creates a new default instance, so these resets
        ' apply to that fresh form.
        My.Forms.Form_zamayemD1.Dispose()
        My.Forms.Form_zamayemD1.code_sform = "0"
        My.Forms.Form_zamayemD1.Noe = "0"
    End Sub


    Private Sub tt2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tt2.TextChanged
        Dim stxt As String
        stxt = tt2.Text
        ' Slashes are removed and reinserted at fixed positions; for example, typing 8 digits
        ' "14020101" gives "1402/01/01". The caret is then moved to the end.
        tt2.Text = Format(Val(Replace(stxt, "/", "")), "####/##/##")
        tt2.SelectionStart = Len(Me.tt2.Text)
    End Sub

    ''' <summary>
    ''' Enter moves from tt1 to tt2.
    ''' </summary>
    Private Sub tt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tt2.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Up returns to tt1, and Enter moves on to the account code in t3.
    ''' </summary>
    Private Sub tt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.tt1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.t3.Focus()
        End If
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up goes back to TextBox2 and selects its text so it can be retyped.
            Me.ActiveControl = Me.TextBox2
            TextBox2.SelectAll()
        End If
        If e.KeyCode = Keys.F1 Then
            ' F1 opens the account chooser dialog with this noe value.
            My.Forms.Form_entakhab_hasab_a.noe = 500001
            My.Forms.Form_entakhab_hasab_a.ShowDialog()
        End If
        ' t4 is non-empty only when t3_TextChanged found a matching account, so sabt1 runs only
        ' for a resolved code; focus moves to t5 first.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t4.Text) <> "" Then
            Me.ActiveControl = t5
            sabt1()
        End If
        ' For an unknown code, the message is shown and t3 is cleared, which reruns the lookup and
        ' resets Code1D and Code2D.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "درخواست کننده موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Runs on every change to t3, querying all hasab_moein rows for codesalmali and comparing each
    ''' row's joined code parts against the typed text.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        Dim i, j As Integer
        Dim found As Integer
        ' Clearing t3 raises this event again from inside itself. The outer call then goes on with
        ' the now empty text.
        If Trim(t3.Text) = "0" Then
            t3.Clear()
        End If
        ' Both parts are zeroed first, so a failed lookup never leaves codes from an earlier
        ' match.
        Code1D = 0
        Code2D = 0
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = My.Forms.Form_voroda.con
        ' The only filter is the fiscal-year parameter; the code match is done in memory by the
        ' loop below.
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim satr As Integer
        found = 0
        satr = 0
        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            ' The code typed is column 0 and column 1 joined. For example, parts "12" and "345"
            ' match "12345", and so would "1" and "2345". When several rows match, the last one
            ' wins because satr is overwritten.
            If Trim(Trim(ds.Tables("hasab_moein").Rows(i).Item(0).ToString) + Trim(ds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(t3.Text) Then
                found = 1
                satr = i
            End If
        Next
        ' Without a match t4 is emptied, which the t3 KeyDown handler reads as "requester not
        ' found".
        If found = 0 Then
            t4.Text = ""
        Else
            t4.Text = Trim(ds.Tables("hasab_moein").Rows(satr).Item(2).ToString)
            ' Val turns the parts into integers; for example, parts "12" and "345" give Code1D 12
            ' and Code2D 345.
            Code1D = Val(ds.Tables("hasab_moein").Rows(satr).Item(0).ToString)
            Code2D = Val(ds.Tables("hasab_moein").Rows(satr).Item(1).ToString)
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors t3_TextChanged for the second account: it fills t6 and Code1M/Code2M from the same
    ''' fiscal-year rows.
    ''' </summary>
    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        Dim i, j As Integer
        Dim found As Integer
        If Trim(t5.Text) = "0" Then
            t5.Clear()
        End If
        ' Zeroed before the search so that a code with no match leaves both at 0.
        Code1M = 0
        Code2M = 0
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = My.Forms.Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim satr As Integer
        found = 0
        satr = 0
        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            ' The same joined-code match as for t3, so the last matching row wins here too.
            If Trim(Trim(ds.Tables("hasab_moein").Rows(i).Item(0).ToString) + Trim(ds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(t5.Text) Then
                found = 1
                satr = i
            End If
        Next
        If found = 0 Then
            t6.Text = ""
        Else
            t6.Text = Trim(ds.Tables("hasab_moein").Rows(satr).Item(2).ToString)
            Code1M = Val(ds.Tables("hasab_moein").Rows(satr).Item(0).ToString)
            Code2M = Val(ds.Tables("hasab_moein").Rows(satr).Item(1).ToString)
        End If
        ds = Nothing
    End Sub

End Class
