' Lists the rows of table sanad2 that belong to the document open in Form_sanada and to the
' current fiscal year, filtered by the criteria entered on Form_search_sanad_a. When the form is
' shown, data_show turns each filled-in criterion into an SQL fragment, runs the query and binds
' the result, sorted by r, to the grid. Double-clicking a row or pressing Enter finds the row with
' the same first-cell value in Form_sanada's grid, makes it current there, and closes both the
' search form and this form.
Imports System.Data.SqlClient
Imports System.Math
Public Class Form_yaft_sanada

    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Each string holds one optional fragment that starts with " and", or is empty when its filter
    ''' is off. data_show reassigns them on every call and then appends them to the WHERE clause.
    ''' </summary>
    Dim s, s1, s2, s3, s4, s5, s6, s7, s8 As String

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Me.Close()
    End Sub
    Private Sub data_show()


        ' The first combo item means no noe_atf filter. Items 1 to 13 each map, in order, to one
        ' fixed noe_atf literal. If the text matches no item, s is not reassigned and keeps its
        ' value from the previous call.
        If Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(0)) Then
            s = ""
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(1)) Then
            s = " and noe_atf='خريد'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(2)) Then
            s = " and noe_atf='بر خريد'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(3)) Then
            s = " and noe_atf='فروش'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(4)) Then
            s = " and noe_atf='بر فروش'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(5)) Then
            s = " and noe_atf='ح.م.د'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(6)) Then
            s = " and noe_atf='دريافت'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(7)) Then
            s = " and noe_atf='پرداخت'"
            'chek
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(8)) Then
            s = " and noe_atf='نقد کردن چک'"

        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(9)) Then
            s = " and noe_atf='در جريان وصول'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(10)) Then
            s = " and noe_atf='برگشت چک'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(11)) Then
            s = " and noe_atf='وصول چک'"

        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(12)) Then
            s = " and noe_atf='وصول چک-خ'"
        ElseIf Trim(Form_search_sanad_a.ComboBox1.Text) = Trim(Form_search_sanad_a.ComboBox1.Items(13)) Then
            s = " and noe_atf='برگشت چک-خ'"


        End If

        ' TextBox6/TextBox7 give the start code and code2, and TextBox13/TextBox12 give the end
        ' pair. Each value goes through Val, so text that is not a number becomes 0.
        If Trim(Form_search_sanad_a.TextBox6.Text) <> "" And Trim(Form_search_sanad_a.TextBox13.Text) <> "" And Trim(Form_search_sanad_a.TextBox7.Text) <> "" And Trim(Form_search_sanad_a.TextBox12.Text) <> "" Then
            ' When both codes are the same, the two conditions are joined with "and", which gives
            ' code2 between the start and end code2 within that one code.
            If Trim(Form_search_sanad_a.TextBox6.Text) = Trim(Form_search_sanad_a.TextBox13.Text) Then
                s1 = " and (( code= '" & Val(Form_search_sanad_a.TextBox6.Text) & "' and code2 >= '" & Val(Form_search_sanad_a.TextBox7.Text) & "') and ( code  =  '" & Val(Form_search_sanad_a.TextBox13.Text) & "' and   code2 <= '" & Val(Form_search_sanad_a.TextBox12.Text) & "') ) "

            Else
                ' For codes that differ, the three conditions are ORed: the start code from its
                ' code2 upward, the end code up to its code2, and every code strictly between. For
                ' example, 10/5 to 12/3 gives code=10 and code2>=5, or code=12 and code2<=3, or
                ' code between 11 and 11.
                s1 = " and (( code= '" & Val(Form_search_sanad_a.TextBox6.Text) & "' and code2 >= '" & Val(Form_search_sanad_a.TextBox7.Text) & "') or ( code  =  '" & Val(Form_search_sanad_a.TextBox13.Text) & "' and   code2 <= '" & Val(Form_search_sanad_a.TextBox12.Text) & "') or(code between '" & Val(Form_search_sanad_a.TextBox6.Text) + 1 & "' and '" & Val(Form_search_sanad_a.TextBox13.Text) - 1 & "')) "

            End If

        ElseIf Trim(Form_search_sanad_a.TextBox6.Text) <> "" And Trim(Form_search_sanad_a.TextBox13.Text) <> "" Then
            ' When only the codes are given, every code2 under the codes in the range is included.
            s1 = " and code between '" & Val(Form_search_sanad_a.TextBox6.Text) & "' and '" & Val(Form_search_sanad_a.TextBox13.Text) & "'"

        ElseIf Trim(Form_search_sanad_a.TextBox7.Text) <> "" And Trim(Form_search_sanad_a.TextBox12.Text) <> "" Then
            ' When only code2 bounds are given, code2 is matched under any code, and rows with
            ' code2 = 0 are left out.
            s1 = " and (code2 between '" & Val(Form_search_sanad_a.TextBox7.Text) & "' and '" & Val(Form_search_sanad_a.TextBox12.Text) & "' and code2<> 0 )"

        Else
            s1 = ""
        End If


        ' Commas are removed before Val, so "1,500,000" becomes 1500000. The filter applies only
        ' when both bounds are nonzero. A row matches if either its debit or its credit amount is
        ' in the range.
        If Val(Replace(Form_search_sanad_a.TextBox5.Text, ",", "")) <> 0 And Val(Replace(Form_search_sanad_a.TextBox4.Text, ",", "")) <> 0 Then
            s3 = "  and (( mablag_bad between " & Val(Replace(Form_search_sanad_a.TextBox5.Text, ",", "")) & " and " & Val(Replace(Form_search_sanad_a.TextBox4.Text, ",", "")) & " and mablag_bad <> 0 ) or  (mablag_bas between " & Val(Replace(Form_search_sanad_a.TextBox5.Text, ",", "")) & " and " & Val(Replace(Form_search_sanad_a.TextBox4.Text, ",", "")) & ")) "

        Else
            s3 = ""
        End If

        If Trim(Form_search_sanad_a.TextBox2.Text) <> "" And Trim(Form_search_sanad_a.TextBox3.Text) <> "" Then

            ' The bounds are bound as parameters below, and only when this fragment is set.
            s4 = " and sh_atf between @sh_atf1 and @sh_atf2"

        Else
            s4 = ""
        End If

        If Trim(Form_search_sanad_a.TextBox1.Text) <> "" Then
            ' The parameter is wrapped in % at both ends, so this is a substring match on the
            ' description.
            s6 = " and sharh_artical like @sharh_artical"
        Else : s6 = ""
        End If

        ' ComboBox3 picks one side. Because s7 and s8 test different texts, at most one of them is
        ' ever non-empty.
        If Trim(Form_search_sanad_a.ComboBox3.Text) = "بدهکار" Then
            s7 = " and mablag_bad > 0"
        Else
            s7 = ""
        End If

        If Trim(Form_search_sanad_a.ComboBox3.Text) = "بستانکار" Then
            s8 = " and mablag_bas > 0"
        Else
            s8 = ""
        End If


        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dw As DataView


        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The fixed part restricts rows to the document code, the fiscal year and a nonzero
        ' code_hasab. The optional fragments follow it in the order s1, s3, s4, s, s6, s7, s8.
        da.SelectCommand.CommandText = "SELECT * FROM  sanad2" _
        & "  where (code_s=@code_s and salmali=@salmali and code_hasab<>0 ) " & s1 & s3 & s4 & s & s6 & s7 & s8
        da.SelectCommand.Parameters.AddWithValue("@code_s", Form_sanada.TextBox1.Text & "")
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        ' Parameters are added only when their placeholders are present in the command text, so
        ' the two always match.
        If s4 <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@sh_atf1", Trim(Form_search_sanad_a.TextBox2.Text))
            da.SelectCommand.Parameters.AddWithValue("@sh_atf2", Trim(Form_search_sanad_a.TextBox3.Text))
        End If
        If s6 <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@sharh_artical", "%" & Form_search_sanad_a.TextBox1.Text & "%")
        End If


        da.SelectCommand.CommandType = CommandType.Text
        ' Fill opens the connection if it is closed and, in that case, closes it again afterward.
        da.Fill(ds, "sanad55")

        ' Clears the previous binding. If the new query returns no rows, the grid is left empty.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.DataSource = Nothing

        End If


        If ds.Tables("sanad55").Rows.Count > 0 Then
            ' The designer's columns are kept and bound by index. Column 0 gets r, the value that
            ' the double-click and Enter handlers use to find the matching row.
            DataGridView1.AutoGenerateColumns = False
            dw = New DataView(ds.Tables("sanad55"))
            dw.Sort = "r"
            DataGridView1.DataSource = dw

            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "code_hasab"
            DataGridView1.Columns(2).DataPropertyName = "sharh_artical"
            DataGridView1.Columns(3).DataPropertyName = "mablag_bad"
            DataGridView1.Columns(4).DataPropertyName = "mablag_bas"
            DataGridView1.Columns(5).DataPropertyName = "sh_atf"
            DataGridView1.Columns(6).DataPropertyName = "noe_atf"


        End If

        ds = Nothing
        Me.ActiveControl = DataGridView1

    End Sub

    ''' <summary>
    ''' The query runs once the form is visible, so the search form's fields are read at that
    ''' moment.
    ''' </summary>
    Private Sub Formموارد_یافت_شده_سند17_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        data_show()

        Dim rowstyle As New DataGridViewCellStyle
        rowstyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = rowstyle
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Entering any cell highlights its whole row.
        DataGridView1.CurrentRow.Selected = True
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        Try
            Dim i As Integer
            For i = 0 To Form_sanada.DataGridView1.Rows.Count - 1
                ' Compares the first cells with VB's loose "=". If no row matches, Form_sanada
                ' keeps its current cell, and that row is the one selected.
                If Form_sanada.DataGridView1.Rows(i).Cells(0).Value = DataGridView1.CurrentRow.Cells(0).Value Then
                    Form_sanada.DataGridView1.CurrentCell = Form_sanada.DataGridView1.Rows(i).Cells(0)
                    Exit For
                End If
            Next
            Form_sanada.DataGridView1.CurrentRow.Selected = True
            ' The search form is closed before this one. Any exception, for example when no row is
            ' current, is swallowed and both forms stay open.
            Form_search_sanad_a.Close()

            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        Try
            ' The Enter key repeats the double-click logic: it finds the matching row in
            ' Form_sanada by its first cell, selects it, and closes both forms.
            If e.KeyCode = Keys.Enter Then
                Try
                    Dim i As Integer
                    For i = 0 To Form_sanada.DataGridView1.Rows.Count - 1
                        If Form_sanada.DataGridView1.Rows(i).Cells(0).Value = DataGridView1.CurrentRow.Cells(0).Value Then
                            Form_sanada.DataGridView1.CurrentCell = Form_sanada.DataGridView1.Rows(i).Cells(0)
                            Exit For
                        End If
                    Next
                    Form_sanada.DataGridView1.CurrentRow.Selected = True
                    Form_search_sanad_a.Close()
                    Me.Close()
                Catch ex As Exception
                End Try

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Form_yaft_sanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub


    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseDoubleClick

    End Sub

End Class
