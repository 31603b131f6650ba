' Lets the user pick a warehouse transfer document for the salmali in codesalmali and carry it
' into the transfer editor. db_show fills the grid from one of three queries chosen in ComboBox1.
' The shared SQL fragment s narrows that query; TextBox1_TextChanged builds it from the search
' text and the column picked in ComboBox2. Choosing a row by double click, Enter, F12 or
' ToolStripButton10 runs entakhab. When the document is not yet in entegal_anbar, entakhab copies
' its lines there from entegal_anbar_m with a value computed through Form_kardaks_kalaa1, then
' passes the code to Form_entegal_anbar_r1 and closes.
Imports System.Data.SqlClient
Public Class Form_entakhab_entagal_anbar

    ''' <summary>
    ''' Escape closes without choosing anything; F12 runs the same selection as Enter on the grid.
    ''' </summary>
    Private Sub Form_entakhab_gabz_magdari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If

    End Sub

    Private Sub db_show()

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand

        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.Parameters.AddWithValue("@filter", If(filterValue, ""))

        ' The first item lists entegal_anbar_m documents whose code has no rows in entegal_anbar
        ' for the same salmali yet, the second lists entegal_anbar, and the third lists all of
        ' entegal_anbar_m. s is spliced in just before salmali, so it must be empty or end with
        ' "and".
        Select Case Trim(Me.ComboBox1.Text)

            Case Trim(Me.ComboBox1.Items(0))
                da.SelectCommand.CommandText = " SELECT  DISTINCT  code,date,code_a1,name_a1   FROM  entegal_anbar_m   where " & s & "  salmali=@salmali and   code not in ( SELECT  code   FROM  entegal_anbar   where   salmali=@salmali  ) order by code"
            Case Trim(Me.ComboBox1.Items(1))
                da.SelectCommand.CommandText = " SELECT  DISTINCT  code,date,code_a1,name_a1   FROM  entegal_anbar   where " & s & "  salmali=@salmali order by code"
            Case Trim(Me.ComboBox1.Items(2))
                da.SelectCommand.CommandText = " SELECT  DISTINCT  code,date,code_a1,name_a1   FROM  entegal_anbar_m   where " & s & "  salmali=@salmali  order by code"

        End Select

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Me.DataGridView1.AutoGenerateColumns = False
        ' Clearing DataSource first makes the grid drop the old table. AutoGenerateColumns is off,
        ' so only the four designer columns show, mapped by index below.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.DataSource = ds.Tables("hasab_moein")

        Me.DataGridView1.Columns(0).DataPropertyName = "code"
        Me.DataGridView1.Columns(1).DataPropertyName = "date"
        Me.DataGridView1.Columns(2).DataPropertyName = "code_a1"
        Me.DataGridView1.Columns(3).DataPropertyName = "name_a1"
        ds = Nothing
    End Sub

    Private Sub Form_entakhab_gabz_magdari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' s is reset before the ComboBox texts are set, because setting them fires their
        ' TextChanged handlers, which can reach db_show and read s.
        s = ""
        Me.ComboBox1.Text = Trim(Me.ComboBox1.Items(0))
        Me.ComboBox2.Text = Trim(Me.ComboBox2.Items(0))
        Me.TextBox1.Clear()
        db_show()

        Dim style As New DataGridViewCellStyle
        style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim alternatingCellStyle As New DataGridViewCellStyle
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        Dim columnHeaderStyle As New DataGridViewCellStyle
        columnHeaderStyle.Format = "c" : columnHeaderStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.ActiveControl = Me.DataGridView1
        ' Guards the Rows(0) access for when the query shows no rows.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            Me.DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Me.DataGridView1.Rows(0).Selected = True
        End If

    End Sub

    Private Sub ComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        Me.TextBox1.Clear()
        db_show()
    End Sub


    Private Sub ComboBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.TextChanged

        Me.TextBox1.Clear()

    End Sub

    Dim s As String
    Dim filterValue As String = ""
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Blank text drops the filter. filterValue keeps its old value, but it goes unused while s
        ' does not mention @filter.
        If Trim(Me.TextBox1.Text) = "" Then
            s = ""
        Else


            Select Case Trim(Me.ComboBox2.Text)
                Case Trim(Me.ComboBox2.Items(0))
                    ' The code columns are matched on Val of the text, so non-numeric input
                    ' filters on 0 and "12ab" becomes code like '%12%'. Date and name_a1 go
                    ' through the @filter parameter. If ComboBox2's text matches no item, s keeps
                    ' its previous value.
                    s = " code like '%" & Val(Me.TextBox1.Text) & "%'  and "
                Case Trim(Me.ComboBox2.Items(1))
                    filterValue = "%" & Trim(Me.TextBox1.Text) & "%"
                    s = " date like @filter and "
                Case Trim(Me.ComboBox2.Items(2))
                    s = " code_a1 like '%" & Val(Me.TextBox1.Text) & "%' and "
                Case Trim(Me.ComboBox2.Items(3))
                    filterValue = "%" & Trim(Me.TextBox1.Text) & "%"
                    s = " name_a1 like @filter and "
            End Select
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Takes the code of the grid's current row. If entegal_anbar already has rows for that code,
    ''' nothing is written. Otherwise each line of that code in entegal_anbar_m is copied over in r
    ''' order, with a value computed per line.
    ''' </summary>
    Private Sub entakhab()
        ' On any error the dialog stays open and the message is shown. Lines inserted before the
        ' error in the loop are deleted again.
        Dim insertCode As Object = Nothing
        Try

            Dim dt As New DataTable

            dt = objDbfunctions.FunQry(" select * from  entegal_anbar where code=" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & " and   salmali='" & Replace(codesalmali, "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then

                dt = objDbfunctions.FunQry(" select date,code_a1,code_a2,r,code_k,name_k,vahad,tadad,name_a1,name_a2,code_k_g,code_k_k from  entegal_anbar_m where code=" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & " and   salmali='" & Replace(codesalmali, "'", "''") & "'  order by r", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then

                    Dim i As Integer
                    Dim m_v As Double
                    Dim cmd As SqlCommand
                    ' Set before the first insert, so the Catch block knows rows may already exist
                    ' and must be removed.
                    insertCode = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    For i = 0 To dt.Rows.Count - 1

                        ' Form_kardaks_kalaa1 is reset and fed this line's code_a1, code_k_g and
                        ' code_k_k plus the first line's date; kardaks then yields m_v_m, which is
                        ' used as the unit value.
                        Form_kardaks_kalaa1.new1()

                        Form_kardaks_kalaa1.TextBox6.Text = Val(dt.Rows(i)(1).ToString)
                        Form_kardaks_kalaa1.c_g_k = Val(dt.Rows(i)(10).ToString)
                        Form_kardaks_kalaa1.c_m_k = Val(dt.Rows(i)(11).ToString)
                        Form_kardaks_kalaa1.TextBox13.Text = Trim(dt.Rows(0)(0).ToString)
                        Form_kardaks_kalaa1.TextBox4.Text = ""
                        Form_kardaks_kalaa1.kardaks()
                        m_v = Form_kardaks_kalaa1.m_v_m


                        cmd = New SqlCommand
                        cmd.Connection = Form_voroda.con


                        cmd.CommandText = " insert into entegal_anbar (salmali,code,date,code_a1,code_a2,r,code_k,name_k,vahad,tadad,name_a1,name_a2,code_k_g,code_k_k,falag,mablag_v,mablag_k)values(@salmali,@code,@date,@code_a1,@code_a2,@r,@code_k,@name_k,@vahad,@tadad,@name_a1,@name_a2,@code_k_g,@code_k_k,@falag,@mablag_v,@mablag_k)"

                        ' The insert takes salmali from Form_main.TextBox5, while the lookups use
                        ' codesalmali. The cleanup delete in Catch uses the same TextBox5 value,
                        ' so it matches these rows.
                        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd.Parameters.AddWithValue("@code", Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        cmd.Parameters.AddWithValue("@date", Trim(dt.Rows(i)(0).ToString))
                        cmd.Parameters.AddWithValue("@code_a1", Val(dt.Rows(i)(1).ToString))

                        cmd.Parameters.AddWithValue("@code_a2", Val(dt.Rows(i)(2).ToString))
                        cmd.Parameters.AddWithValue("@r", Val(dt.Rows(i)(3).ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(dt.Rows(i)(4).ToString))
                        cmd.Parameters.AddWithValue("@name_k", Trim(dt.Rows(i)(5).ToString))
                        cmd.Parameters.AddWithValue("@vahad", Trim(dt.Rows(i)(6).ToString))
                        cmd.Parameters.AddWithValue("@tadad", Val(dt.Rows(i)(7).ToString))
                        cmd.Parameters.AddWithValue("@name_a1", Trim(dt.Rows(i)(8).ToString))
                        cmd.Parameters.AddWithValue("@name_a2", Trim(dt.Rows(i)(9).ToString))
                        cmd.Parameters.AddWithValue("@code_k_g", Val(dt.Rows(i)(10).ToString))
                        cmd.Parameters.AddWithValue("@code_k_k", Val(dt.Rows(i)(11).ToString))
                        cmd.Parameters.AddWithValue("@falag", 0)

                        ' mablag_v is the unit value rounded to 2 places; mablag_k is that times
                        ' tadad, rounded to a whole number. For example, m_v 1234.567 gives
                        ' 1234.57, and with tadad 3 the product 3703.71 becomes 3704.
                        cmd.Parameters.AddWithValue("@mablag_v", Math.Round(m_v, 2))
                        cmd.Parameters.AddWithValue("@mablag_k", Math.Round((Math.Round(m_v, 2) * Val(dt.Rows(i)(7).ToString))))
                        cmd.ExecuteNonQuery()
                    Next
                    ' Every line is in; a later failure must not delete the complete transfer.
                    insertCode = Nothing

                End If


            End If

            ' Reached both after copying and when the document was already in entegal_anbar; the
            ' code is handed to Form_entegal_anbar_r1 before the dialog closes.
            Form_entegal_anbar_r1.TextBox1.Text = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

            Me.Close()

        Catch ex As Exception
            If insertCode IsNot Nothing Then
                ' Errors from the cleanup delete are swallowed, so the message shown is the one
                ' from the original exception.
                Try
                    Dim del As New SqlCommand(" delete from entegal_anbar where code=@code and salmali=@salmali", Form_voroda.con)
                    del.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    del.Parameters.AddWithValue("@code", insertCode)
                    del.ExecuteNonQuery()
                Catch
                End Try
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        entakhab()

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        ' Enter in the grid picks the current row, the same as a double click, F12 or
        ' ToolStripButton10.
        If e.KeyCode = Keys.Enter Then

            entakhab()
        End If
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        entakhab()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
End Class
