''' <summary>
''' Collects filter criteria for a listing and turns them into a SQL condition string in the public
''' field s before calling Form_mojode_aval_dore_amval_vahedha.db_show and closing. The code boxes
''' t1, t8 and t10 rerun a database lookup on every text change and show the matching description in
''' t2, t9 and t11, or clear it when nothing matches. Enter or Down moves focus forward through t1,
''' t8, t10, t3, t4, t5, t6, t7 and then the toolbar button, and Up moves back. F1 opens pickers,
''' and F9 or the button applies the filter. Shown clears every box and s, so each opening starts
''' empty.
''' </summary>
Public Class Form_filter_MojodiavaldoreAmvalVahed
    Dim con As New SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Holds zero or more clauses, each beginning with " and", so the text can be appended after an
    ''' existing WHERE condition. An empty string means no filter.
    ''' </summary>
    Public s As String

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()

    End Sub

    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' Strips commas, converts the text with Val and reformats it with thousands separators, so
        ' typing "12345" gives "12,345". Assigning Text raises this event again, but the second
        ' pass produces the same text. An empty box becomes Val 0, which this pattern renders as
        ' an empty string, so the box stays blank.
        t4.Text = Format(Val(Replace(t4.Text, ",", "")), "###,###,###,###,###,###")
        ' Reassigning Text moves the caret, so it is put back at the end to let typing continue.
        t4.SelectionStart = Len(t4.Text)
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        t5.Text = Format(Val(Replace(t5.Text, ",", "")), "###,###,###,###,###,###")
        t5.SelectionStart = Len(t5.Text)
    End Sub

    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        t6.Text = Format(Val(Replace(t6.Text, ",", "")), "###,###,###,###,###,###")
        t6.SelectionStart = Len(t6.Text)
    End Sub

    Private Sub t1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' Only digits and Backspace pass. Any other key has its character replaced.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged

        ' On every change, reloads all kala rows for the current codesalmali and scans them in
        ' memory.
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        adp.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
        adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "kala")
        Dim sandogh As Integer = 0
        Dim vojood As Integer
        Dim shomare As Integer
        Dim pos1 As Integer

        While shomare < ds.Tables("kala").Rows.Count
            ' An item's code is column 0 joined to column 1 after trimming. For example, "12" and
            ' "034" match a typed "12034".
            If Trim(Trim(ds.Tables("kala").Rows(shomare).Item(0).ToString) & Trim(ds.Tables("kala").Rows(shomare).Item(1).ToString)) = Trim(t1.Text) Then
                vojood = 1
                ' When several rows match, the last one scanned wins.
                pos1 = shomare
                sandogh = sandogh + 1
            End If
            shomare = shomare + 1
        End While

        ' The description box is cleared on no match. nomayesh tests t2 rather than t1, so an
        ' unrecognised code adds no code_k clause.
        If vojood = 0 Then
            t2.Text = ""

        Else
            t2.Text = Trim(ds.Tables("kala").Rows(pos1).Item(2).ToString)

        End If
        ds = Nothing
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t8.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' The picker opens modally, so focus and key handling return here only after it
            ' closes.
            Form_select_kalaa.ShowDialog()
        End If

    End Sub

    Private Sub t8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t10.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' The same picker serves t8 and t10, so noe is set before each ShowDialog to tell the
            ' two uses apart.
            Form_entakhab_hasab_a.noe = 125
            Form_entakhab_hasab_a.ShowDialog()
        End If

    End Sub

    Private Sub t10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown
        If e.KeyCode = Keys.Up Then
            t8.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.noe = 127
            Form_entakhab_hasab_a.ShowDialog()
        End If

    End Sub

    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t10.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If

    End Sub

    Private Sub t4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t5.Focus()
        End If

    End Sub

    Private Sub t5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If

    End Sub

    Private Sub t6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t7.Focus()
        End If

    End Sub

    Private Sub t7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The last box hands off to the apply button, so one more Enter can trigger the
            ' filter.
            ToolStripButton3.Select()
        End If
    End Sub
    Private Sub nomayesh()
        ' Rebuilds s from scratch on every call, so earlier criteria never accumulate. Each
        ' non-empty box adds one clause, and single quotes in text values are doubled.
        s = ""
        If Not (t2.Text.Trim = "") Then
            s = s & " and code_k='" & t1.Text.Replace("'", "''") & "'  "
        End If
        If Not t8.Text.Trim = "" Then
            s = s & " and code_m_m='" & t8.Text.Replace("'", "''") & "'  "
        End If
        If Not t10.Text.Trim = "" Then
            s = s & " and code_m_t='" & t10.Text.Replace("'", "''") & "'  "
        End If
        If Not t3.Text.Trim = "" Then
            ' The unit text is matched as a substring with LIKE, using an N'' literal for Unicode
            ' input.
            s = s & " and vahad like N'%" & t3.Text.Replace("'", "''") & "%'  "
        End If

        If Not t4.Text.Trim = "" Then
            ' Numeric boxes drop both the ASCII comma and the Arabic comma before Val. For
            ' example, "1,500" becomes tadad='1500'. A typed 0 is already shown as blank by the
            ' TextChanged formatting, so it adds no clause.
            s = s & " and tadad='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'  "
        End If
        If Not t5.Text.Trim = "" Then
            s = s & " and mablag_v='" & Val(t5.Text.Replace(",", "").Replace("،", "")) & "'  "
        End If
        If Not t6.Text.Trim = "" Then
            s = s & " and mablag_k='" & Val(t6.Text.Replace(",", "").Replace("،", "")) & "'  "
        End If
        If Not t7.Text.Trim = "" Then
            s = s & " and sh_amval='" & t7.Text.Trim.Replace("'", "''") & "'  "
        End If
        ' s must be complete before this call, and the form closes only after the listing is
        ' refreshed.
        Form_mojode_aval_dore_amval_vahedha.db_show()
        Me.Close()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayesh()
    End Sub

    Private Sub Form_filter_Mojodiavaldore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F9 Then
            nomayesh()
        End If

    End Sub


    Private Sub Form_filter_Mojodiavaldore_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clearing t1, t8 and t10 fires their TextChanged lookups, which also empty t2, t9 and
        ' t11.
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        t7.Clear()
        t8.Clear()
        t9.Clear()
        t10.Clear()
        t11.Clear()
        s = ""
        t1.Focus()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to t7 and limits it to digits and Backspace.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t7.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub


    Private Sub t8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged

        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        ' Looks up t8 among the hasab_moein rows with code1=102 for the current codesalmali.
        ' Column 1 is compared with the typed code, and column 2 supplies the description shown in
        ' t9.
        adp.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali) and code1=102 "
        adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "hasab_moein")
        Dim vojood As Integer
        Dim shomare As Integer
        Dim pos As Integer

        While shomare < ds.Tables("hasab_moein").Rows.Count
            ' No early exit, so the last matching row is the one shown.
            If Trim(Trim(ds.Tables("hasab_moein").Rows(shomare).Item(1).ToString)) = Trim(t8.Text) Then
                vojood = 1
                pos = shomare

            End If
            shomare = shomare + 1
        End While

        If vojood = 0 Then
            t9.Text = ""

        Else
            t9.Text = Trim(ds.Tables("hasab_moein").Rows(pos).Item(2).ToString)

        End If
        ds = Nothing

    End Sub

    Private Sub t10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t10.TextChanged

        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        ' Same lookup as for t8, but over rows with code1=101, filling t11 from t10.
        adp.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali) and code1=101 "
        adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "hasab_moein")
        Dim vojood As Integer
        Dim shomare As Integer
        Dim pos As Integer

        While shomare < ds.Tables("hasab_moein").Rows.Count
            If Trim(Trim(ds.Tables("hasab_moein").Rows(shomare).Item(1).ToString)) = Trim(t10.Text) Then
                vojood = 1
                pos = shomare

            End If
            shomare = shomare + 1
        End While

        If vojood = 0 Then
            t11.Text = ""

        Else
            t11.Text = Trim(ds.Tables("hasab_moein").Rows(pos).Item(2).ToString)

        End If
        ds = Nothing
    End Sub
End Class
