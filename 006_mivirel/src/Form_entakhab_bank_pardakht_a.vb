' Lets the user pick one sub-account (code2, name2) from hasab_moein under a single parent code1
' and the current codesalmali, then writes the pick into whichever caller forms are visible. On
' Shown, the parent code is chosen from which other forms are open, and the grid is loaded and its
' first row selected. TextBox1 filters by code and TextBox2 by name, and entering either box
' clears the other. Arrow keys move focus among the two boxes and the grid. Enter or a
' double-click runs entakab, which copies the pick into every visible target form, and then the
' form closes.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewCellStyle
Imports mivirel.modPublic


Public Class Form_entakhab_bank_pardakht_a

    ''' <summary>
    ''' The connection string is read from Form_main.TextBox1 when this form instance is created;
    ''' the queries below run on Form_voroda.con.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Parent account code used as code1 in every query and prefixed to code2 in entakab. It keeps
    ''' its last value (0 at first) when neither test in Shown matches.
    ''' </summary>
    Dim code As Integer


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()

    End Sub
    Private Sub Form_entakhab_bank_pardakht_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown


        '---------------------------------------

        Try

            ' If the boxes still hold text from an earlier showing, clearing them fires their
            ' TextChanged handlers, which query with the old code; the load below replaces that
            ' result.
            TextBox1.Clear()
            TextBox2.Clear()
        Catch ex As Exception

        End Try


        '--------------------------------------------------------------------------------

        If Form_pardakhta.Visible = True Or Form_chek_aval_dore_sharcat_a.Visible = True Or Form_chek_aval_dore_moshtary_a.Visible = True Or Form_chek_moshtary_a.Visible = True And Form_sanad_vosol_cheka.Visible = True And Trim(Form_chek_moshtary_a.TextBox13.Text) = "9" Or Form_Tarife_Daste_Cheke_a.Visible = True Or Form_Morore_Daste_Chek_a.Visible = True Or Form_Dafatere_Bank_a.Visible = True Or Form_chap_chek.Visible = True Then
            ' And binds tighter than Or, so the Form_chek_moshtary_a, Form_sanad_vosol_cheka and
            ' TextBox13 = "9" test is one grouped term. Any one of the other listed forms being
            ' visible is enough to choose 103.
            code = 103
        End If

        If Form_chek_moshtary_a.Visible = True And Form_sanad_vosol_cheka.Visible = True And Trim(Form_chek_moshtary_a.TextBox13.Text) = "8" Then
            ' This runs after the 103 test, so with TextBox13 = "8" and both forms visible the
            ' code ends as 101.
            code = 101
        End If

        Dim SqlCon22 As New SqlDataAdapter
        Dim DS22 As New DataSet
        '----------------

        Dim moeen As String
        ' code is an Integer joined into the SQL text. The salmali value goes in as a parameter,
        ' and If() sends an empty string when codesalmali is Nothing.
        moeen = "SELECT code2,name2 FROM hasab_moein " & _
                " where code1=" & code & " and  ( salmali=@salmali ) "

        SqlCon22.SelectCommand = New SqlCommand
        SqlCon22.SelectCommand.Connection = Form_voroda.con
        SqlCon22.SelectCommand.CommandText = (moeen)
        SqlCon22.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        SqlCon22.SelectCommand.CommandType = CommandType.Text
        ' Fill opens Form_voroda.con if it is closed and returns it to that state afterwards.
        SqlCon22.Fill(DS22, "hasab_moein")
        '----------------------------


        Dim Dv22 As DataView


        'DataGridView2
        DataGridView2.DataSource = Nothing
        ' With auto-generation off, only the designer columns show; columns 0 and 1 are bound by
        ' DataPropertyName just below.
        DataGridView2.AutoGenerateColumns = False
        Dv22 = New DataView(DS22.Tables("hasab_moein"))
        Dv22.Sort = "code2"
        DataGridView2.DataSource = Dv22
        DataGridView2.Columns(0).DataPropertyName = "code2"
        DataGridView2.Columns(1).DataPropertyName = "name2"
        ' Only the local reference is dropped; the DataView still holds the filled table.
        DS22 = Nothing
        '------
        Dim stylecell As New DataGridViewCellStyle
        Dim stylecell1 As New DataGridViewCellStyle
        Dim stylecell2 As New DataGridViewCellStyle

        stylecell.Alignment = DataGridViewContentAlignment.BottomRight
        stylecell1.BackColor = Color.WhiteSmoke
        ' Gives every second row a WhiteSmoke background.
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = stylecell1

        stylecell2.Format = "c"
        stylecell2.Alignment = DataGridViewContentAlignment.MiddleRight

        '-----
        TextBox1.Text = ""
        '-----

        Me.Focus()
        Me.ActiveControl = DataGridView2
        ' Sorts the grid again through the designer column DataGridViewTextBoxColumn1, on top of
        ' the view's own code2 sort.
        DataGridView2.Sort(DataGridViewTextBoxColumn1, System.ComponentModel.ListSortDirection.Ascending)


        If DataGridView2.Rows.Count > 0 Then

            ' Making row 0 current lets Enter pick it straight away. The count guard avoids
            ' indexing an empty result.
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
            DataGridView2.Rows(0).Selected = True

        End If


        TextBox1.Clear()
        TextBox2.Clear()

        '---------------------------------------


    End Sub
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter

        ' Highlights the whole row of whichever cell gets focus, so the row entakab will read is
        ' visible.
        DataGridView2.CurrentRow.Selected = True

    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

        ' The form closes whether or not anything was picked; entakab runs only when the grid has
        ' rows.
        If DataGridView2.RowCount > 0 Then
            entakab()
            Me.Close()
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads code2 and name2 from the grid's current row and writes them into each visible target;
    ''' more than one target can receive the same pick. Full codes are built by text joining: with
    ''' code 103 and code2 "5", Val("1035") gives 1035.
    ''' </summary>
    Private Sub entakab()

        If Form_pardakhta.Visible = True And Form_Morore_Daste_Chek_a.Visible = False And Form_Tarife_Daste_Cheke_a.Visible = False Then

            ' Before overwriting, the row's old values go to sabt_chek2: cell 4 as a number, and
            ' cell 1 with its first three characters dropped. For example, "1035" becomes "5",
            ' which becomes 5. Cells 3 and 4 are then zeroed.
            Form_pardakhta.sabt_chek2(Val(Form_pardakhta.DataGridView2.CurrentRow.Cells(4).Value.ToString), Val(Mid(Trim(Form_pardakhta.DataGridView2.CurrentRow.Cells(1).Value.ToString), 4)))

            Form_pardakhta.DataGridView2.CurrentRow.Cells(3).Value = 0
            Form_pardakhta.DataGridView2.CurrentRow.Cells(4).Value = 0

            ' Cell 1 gets the combined parent+code2 number and cell 2 the name.
            Form_pardakhta.DataGridView2.CurrentRow.Cells(1).Value = Val(code & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_pardakhta.DataGridView2.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If

        If Form_chek_aval_dore_sharcat_a.Visible = True Then
            Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentRow.Cells(5).Value = Val(code & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If

        If Form_chek_aval_dore_moshtary_a.Visible = True Then
            Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentRow.Cells(9).Value = Val(code & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If
        If Form_chek_moshtary_a.Visible = True And Form_sanad_vosol_cheka.Visible = True Then
            ' Only the combined code is written here, not the name.
            Form_sanad_vosol_cheka.TextBox1.Text = Val(code & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
        End If

        If Form_Tarife_Daste_Cheke_a.Visible = True Then
            ' These four targets get code2 alone, without the code prefix.
            Form_Tarife_Daste_Cheke_a.TextBox1.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_Tarife_Daste_Cheke_a.TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If

        If Form_Morore_Daste_Chek_a.Visible = True Then
            Form_Morore_Daste_Chek_a.TextBox1.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_Morore_Daste_Chek_a.TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If

        If Form_Dafatere_Bank_a.Visible = True Then
            Form_Dafatere_Bank_a.TextBox1.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_Dafatere_Bank_a.TextBox4.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If

        If Form_chap_chek.Visible = True Then
            Form_chap_chek.TextBox1.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Form_chap_chek.TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        End If

    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Right arrow hands focus to the name box and deselects the row.
        If e.KeyCode = Keys.Right Then
            If DataGridView2.CurrentRow IsNot Nothing Then DataGridView2.CurrentRow.Selected = False
            Me.ActiveControl = TextBox2
        End If
        ' Enter picks the current row and closes, but only when rows exist.
        If e.KeyCode = Keys.Enter And DataGridView2.RowCount > 0 Then
            entakab()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Filters by a code2 substring. Val reads only the leading number of the text, so "007"
    ''' searches '%7%' and a pasted "12a" searches '%12%'.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim SqlCon22 As New SqlDataAdapter
        Dim DS22 As New DataSet
        '----------------------------
        Dim moein As String
        ' An empty box reloads the full list for code and codesalmali.
        If TextBox1.Text <> "" Then
            moein = "SELECT code2 , name2 FROM hasab_moein " & _
                  " where code1=" & code & " and ( code2 like '%" & Val(TextBox1.Text) & "%' and  salmali=@salmali ) "

            SqlCon22.SelectCommand = New SqlCommand
            SqlCon22.SelectCommand.Connection = Form_voroda.con
            SqlCon22.SelectCommand.CommandText = (moein)
            SqlCon22.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            SqlCon22.SelectCommand.CommandType = CommandType.Text
            SqlCon22.Fill(DS22, "hasab_moein")
        Else
            moein = "SELECT code2 , name2 FROM hasab_moein " & _
                  " where code1=" & code & " and ( salmali=@salmali ) "

            SqlCon22.SelectCommand = New SqlCommand
            SqlCon22.SelectCommand.Connection = Form_voroda.con
            SqlCon22.SelectCommand.CommandText = (moein)
            SqlCon22.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            SqlCon22.SelectCommand.CommandType = CommandType.Text
            SqlCon22.Fill(DS22, "hasab_moein")
        End If
        Dim Dv22 As DataView

        'DataGridView2
        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        Dv22 = New DataView(DS22.Tables("hasab_moein"))
        ' With no matches the grid is left unbound, so it shows nothing and CurrentRow is Nothing.
        If DS22.Tables("hasab_moein").Rows.Count > 0 Then
            Dv22.Sort = "code2"
            DataGridView2.DataSource = Dv22
            DataGridView2.Columns(0).DataPropertyName = "code2"
            DataGridView2.Columns(1).DataPropertyName = "name2"
        End If
        DS22 = Nothing

        '----------


    End Sub


    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged


        Dim SqlCon22 As New SqlDataAdapter
        Dim DS22 As New DataSet
        '----------------------------
        Dim moein As String
        If TextBox2.Text <> "" Then
            moein = "SELECT code2 , name2 FROM hasab_moein " & _
                  " where code1=" & code & " and ( name2 like '%' + @name2 + '%' and  salmali=@salmali ) "

            SqlCon22.SelectCommand = New SqlCommand
            SqlCon22.SelectCommand.Connection = Form_voroda.con
            SqlCon22.SelectCommand.CommandText = (moein)
            SqlCon22.SelectCommand.Parameters.AddWithValue("@name2", Trim(TextBox2.Text))
            SqlCon22.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            SqlCon22.SelectCommand.CommandType = CommandType.Text
            SqlCon22.Fill(DS22, "hasab_moein")
        Else
            moein = "SELECT code2 , name2 FROM hasab_moein " & _
                  " where code1=" & code & " and ( salmali=@salmali ) "

            SqlCon22.SelectCommand = New SqlCommand
            SqlCon22.SelectCommand.Connection = Form_voroda.con
            SqlCon22.SelectCommand.CommandText = (moein)
            SqlCon22.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            SqlCon22.SelectCommand.CommandType = CommandType.Text
            SqlCon22.Fill(DS22, "hasab_moein")
        End If
        Dim Dv22 As DataView


        'DataGridView2
        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        ' Same empty-result handling as the code search: no rows leaves the grid unbound.
        If DS22.Tables("hasab_moein").Rows.Count > 0 Then
            Dv22 = New DataView(DS22.Tables("hasab_moein"))
            Dv22.Sort = "code2"
            DataGridView2.DataSource = Dv22
            DataGridView2.Columns(0).DataPropertyName = "code2"
            DataGridView2.Columns(1).DataPropertyName = "name2"
        End If

        DS22 = Nothing

        '---


    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Left goes to TextBox2 and Right in TextBox2 returns here; together with the grid's Right
        ' key, the arrows cycle focus.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If

        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the grid only when there is something to pick, so the grid's Enter
            ' handler then has a current row.
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView2
            End If

        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If

        ' Mirrors TextBox1_KeyDown: Enter jumps to the grid when rows exist.
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView2
            End If

        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits and backspace (Chr(8)) are kept; any other typed character is replaced by
        ' Chr(0), so it is not entered.
        If IsNumeric(e.KeyChar) = False And Not e.KeyChar = Chr(8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' Keeps only one filter active. Clearing TextBox2 fires its TextChanged, which reloads the
        ' full list before the code search starts.
        TextBox2.Clear()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        ' Clears the code box for the same reason, which reloads the full list through
        ' TextBox1_TextChanged.
        TextBox1.Clear()
    End Sub


End Class
