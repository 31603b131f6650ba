Imports System.Data.SqlClient

' The stock-count list's own routines, after its twin Form_mojode_aval_dorea_r1: the lines of list
' TextBox1 in the table namedatabase names (anbargardanik for goods, anbargardania for assets).
Partial Public Class Form_anbargardani

    ''' <summary>
    ''' Shows the document's lines in r order (narrowed by Form_filter_Mojodiavaldorea.s when the
    ''' filter form set it) and their quantity and amount totals in TextBox5 and TextBox4.
    ''' </summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As System.Exception
            Exit Sub
        End Try
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT r,code_k,name_k,vahad,tadad,mablag_v,mablag_k,code_k_g,code_k_k FROM " & namedatabase & " where code=@code and salmali=@salmali " & Form_filter_Mojodiavaldorea.s & " order by r", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.AutoGenerateColumns = False
        Dim names As String() = {"r", "code_k", "name_k", "vahad", "tadad", "mablag_v", "mablag_k", "code_k_g", "code_k_k"}
        For i As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(i).DataPropertyName = names(i)
        Next
        DataGridView1.DataSource = dt
        Dim tadad As Double = 0, mablag As Double = 0
        For Each row As DataRow In dt.Rows
            tadad += Val(row("tadad").ToString)
            mablag += Val(row("mablag_k").ToString)
        Next
        TextBox5.Text = tadad.ToString
        TextBox4.Text = mablag.ToString
    End Sub

    ''' <summary>Clears the form for a new document, unless the open one has unposted lines.</summary>
    Private Sub ne()
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Clear()
            TextBox22.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox10.Text = "0"
            Form_filter_Mojodiavaldorea.s = ""
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            Me.ActiveControl = TextBox1
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>Writes the document's date and warehouse onto all its lines.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        Dim cmd As New SqlCommand(" update " & namedatabase & " set date=@date,code_a=@code_a,name_a=@name_a where code=@code and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@name_a", Trim(TextBox7.Text))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Writes the current grid line, its total being quantity times unit amount.</summary>
    Private Sub sabt2()
        If DataGridView1.CurrentRow Is Nothing OrElse Val(TextBox10.Text) <> 0 Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        If c.Count < 9 Then Exit Sub
        Dim tadad As Double = Val(Replace(c(4).Value & "", ",", ""))
        Dim mablag_v As Double = Val(Replace(c(5).Value & "", ",", ""))
        Dim cmd As New SqlCommand(" update " & namedatabase & " set code_k=@code_k,name_k=@name_k,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k where code=@code and salmali=@salmali and r=@r", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_k", Trim(c(1).Value & ""))
        cmd.Parameters.AddWithValue("@name_k", Trim(c(2).Value & ""))
        cmd.Parameters.AddWithValue("@vahad", Trim(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", tadad)
        cmd.Parameters.AddWithValue("@mablag_v", mablag_v)
        cmd.Parameters.AddWithValue("@mablag_k", tadad * mablag_v)
        cmd.Parameters.AddWithValue("@code_k_g", Val(c(7).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_k", Val(c(8).Value & ""))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Removes the incomplete lines (no item or no amount), as posting warns it will.</summary>
    Private Sub del_k()
        Dim cmd As New SqlCommand(" delete from " & namedatabase & " where code=@code and salmali=@salmali and (mablag_k=0 or mablag_k is null or code_k='' or code_k is null)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.ExecuteNonQuery()
    End Sub
End Class
