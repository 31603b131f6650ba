' This form partial edits a grid of item rows and checks each typed item code against the kala
' table. Lookups read only items whose code1 appears in groh_kala with amval='1', for the current
' codesalmali. While the user edits, CellBeginEdit keeps the old numeric value in mab and
' CellClick re-highlights the row. The test_code_kala functions fill the description and code
' columns from the matched item, and sabt2 writes the current row back to g_anbar2. All database
' work uses the shared connection Form_voroda.con, which FormClosing switches back to the Anbar
' database.
Imports System.Data.SqlClient
Imports System.Type
Imports System.Math
Imports Janus.Windows.GridEX
Imports System.Drawing.Color
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and set by the lookups to the current cell's row index, both before the not-found
    ''' message and before the selection dialog, so it keeps that row after the grid is reset.
    ''' </summary>
    Public j As Integer

    ''' <summary>
    ''' Numeric value a cell held when editing began; only columns 6, 7 and 9 update it, so after
    ''' editing any other column it keeps its previous value.
    ''' </summary>
    Dim mab As Decimal
    ''' <summary>
    ''' Column index recorded alongside j at the same points in the lookups.
    ''' </summary>
    Dim k As Integer


    ''' <summary>
    ''' Updates the existing g_anbar2 row for the grid's current row and never inserts; it writes
    ''' nothing unless TextBox1 and TextBox22 match after trimming and the grid shows at least one
    ''' column.
    ''' </summary>
    Private Sub sabt2()
        If Not Trim(Me.TextBox1.Text) = Trim(Me.TextBox22.Text) Then
            Exit Sub
        End If
        If Me.DataGridView1.DisplayedColumnCount(True) > 0 Then

            Dim com1 As New SqlCommand
            com1.Connection = Form_voroda.con
            ' The WHERE clause joins parameters with text built inline: shartsalmalideh goes in
            ' verbatim between "and" and code_a, so it must be empty or end with its own "and".
            ' Column 0 goes through Val and is quoted, so a cell "12" gives r='12'.
            com1.CommandText = " update g_anbar2 set code_dy=@code_dy,code_k=@code_k,tadad=@tadad,mab_v=@mab_v,code_g_k=@code_g_k,code_m_k=@code_m_k,sh_darkhast=@sh_darkhast,sh_amval=@sh_amval,havale_moshatgim=@havale_moshatgim,noe=@noe , g1=@g1, k1=@k1, m1=@m1, t11=@t11, t21=@t21, v11=@v11, v21=@v21, g2=@g2, k2=@k2, m2=@m2, t12=@t12, t22=@t22, v12=@v12, v22=@v22,code_h1=@code_h1,code_v1=@code_v1,code_h2=@code_h2,code_v2=@code_v2  where code_g=@code_g and  " & shartsalmalideh & "  code_a=" & Val(Me.TextBox7.Text) & "  and r='" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value) & "' and noe='b'"
            com1.CommandType = CommandType.Text
            com1.Parameters.AddWithValue("@code_dy", If(Classfrm.code_dy, ""))
            com1.Parameters.AddWithValue("@code_g", Me.TextBox1.Text)
            ' Grid layout used here: column 3 is the item code, 5–7 the request, asset and
            ' transfer fields, 9–10 count and value, 12–13 the two code parts, 14–17 the h/v codes
            ' and 18–31 the g1..v22 figures; every cell read with .Value.ToString must be
            ' non-Nothing or a NullReferenceException is thrown.
            com1.Parameters.AddWithValue("@code_k", Trim(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString))
            ' Val keeps only the leading number, so "3.5x" saves 3.5 and an empty cell saves 0.
            com1.Parameters.AddWithValue("@tadad", Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString))
            com1.Parameters.AddWithValue("@mab_v", Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString))
            com1.Parameters.AddWithValue("@code_g_k", Trim(Me.DataGridView1.CurrentRow.Cells(12).Value.ToString))
            com1.Parameters.AddWithValue("@code_m_k", Trim(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString))
            com1.Parameters.AddWithValue("@sh_darkhast", Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString))
            com1.Parameters.AddWithValue("@sh_amval", Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString))
            ' Unlike the other columns, an empty cell here is sent as SQL NULL instead of failing
            ' on ToString.
            com1.Parameters.AddWithValue("@havale_moshatgim", If(Me.DataGridView1.CurrentRow.Cells(7).Value, DBNull.Value))
            com1.Parameters.AddWithValue("@noe", "b")
            com1.Parameters.AddWithValue("@g1", Val(Me.DataGridView1.CurrentRow.Cells(18).Value.ToString))
            com1.Parameters.AddWithValue("@k1", Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString))
            com1.Parameters.AddWithValue("@m1", Val(Me.DataGridView1.CurrentRow.Cells(20).Value.ToString))
            com1.Parameters.AddWithValue("@t11", Val(Me.DataGridView1.CurrentRow.Cells(21).Value.ToString))
            com1.Parameters.AddWithValue("@t21", Val(Me.DataGridView1.CurrentRow.Cells(22).Value.ToString))
            com1.Parameters.AddWithValue("@v11", Val(Me.DataGridView1.CurrentRow.Cells(23).Value.ToString))
            com1.Parameters.AddWithValue("@v21", Val(Me.DataGridView1.CurrentRow.Cells(24).Value.ToString))
            com1.Parameters.AddWithValue("@g2", Val(Me.DataGridView1.CurrentRow.Cells(25).Value.ToString))
            com1.Parameters.AddWithValue("@k2", Val(Me.DataGridView1.CurrentRow.Cells(26).Value.ToString))
            com1.Parameters.AddWithValue("@m2", Val(Me.DataGridView1.CurrentRow.Cells(27).Value.ToString))
            com1.Parameters.AddWithValue("@t12", Val(Me.DataGridView1.CurrentRow.Cells(28).Value.ToString))
            com1.Parameters.AddWithValue("@t22", Val(Me.DataGridView1.CurrentRow.Cells(29).Value.ToString))
            com1.Parameters.AddWithValue("@v12", Val(Me.DataGridView1.CurrentRow.Cells(30).Value.ToString))
            com1.Parameters.AddWithValue("@v22", Val(Me.DataGridView1.CurrentRow.Cells(31).Value.ToString))
            com1.Parameters.AddWithValue("@code_h1", Trim(Me.DataGridView1.CurrentRow.Cells(14).Value.ToString))
            com1.Parameters.AddWithValue("@code_v1", Trim(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString))
            com1.Parameters.AddWithValue("@code_h2", Trim(Me.DataGridView1.CurrentRow.Cells(16).Value.ToString))
            com1.Parameters.AddWithValue("@code_v2", Trim(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString))
            ' The affected-row count is ignored: if no row matches, nothing changes and no error
            ' is raised, while database exceptions propagate because there is no Try here.
            com1.ExecuteNonQuery()


        End If

    End Sub

    ''' <summary>
    ''' Closing is allowed when TextBox10 has text, TextBox1 is empty or the grid has no rows.
    ''' Otherwise, e.g. TextBox10 "" with TextBox1 "15" and three rows, a message naming form 15
    ''' appears and the close is cancelled.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Trim(Me.TextBox10.Text) = "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub

        End If
        ' Marks the form as cleared, so the Shown handler treats "-1" like an empty number and
        ' calls ne() when this instance is shown again.
        Me.TextBox1.Text = "-1"
        Try
            ' Returns the shared connection to the Anbar database; a failure is swallowed so that
            ' closing still completes.
            Form_voroda.con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Loads sabt_asnad into dtp, applies the alternating row colour and starts a new entry when no
    ''' form number is set. It then closes Form_entakhab_anbar_a1, ignoring any error, and leaves
    ''' focus on TextBox2.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        dtp = objDbfunctions.FunQry("SELECT *FROM   sabt_asnad ", ClsFunction.DataType.DataTable)

        Dim StyleRightAlign As New DataGridViewCellStyle
        StyleRightAlign.Alignment = DataGridViewContentAlignment.BottomRight
        Dim style As New DataGridViewCellStyle
        style.BackColor = WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style


        Dim styleCur As New DataGridViewCellStyle
        styleCur.Format = "c"
        styleCur.Alignment = DataGridViewContentAlignment.MiddleRight


        ' "-1" is the value FormClosing leaves in TextBox1.
        If Trim(Me.TextBox1.Text) = "" Or Trim(Me.TextBox1.Text) = "-1" Then
            ne()
        End If

        ' Selecting the text first means the user's first keystrokes replace the old content once
        ' TextBox2 gets focus.
        Me.TextBox2.SelectAll()
        Try
            Form_entakhab_anbar_a1.Close()
        Catch ex As Exception

        End Try

        Me.TextBox2.Focus()

    End Sub


    ''' <summary>
    ''' Takes the same ne() path the Shown handler uses for a blank form.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ''' <summary>
    ''' Both controls close through FormClosing, so the unsaved-form guard still applies.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Function check_tadad() As Boolean

        Try


        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reads CurrentCell rather than e, and Convert.ToString turns a Nothing value into "" so that
    ''' Val yields 0.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 Or Me.DataGridView1.CurrentCell.ColumnIndex = 7 Or Me.DataGridView1.CurrentCell.ColumnIndex = 9 Then
            mab = Val(Convert.ToString(Me.DataGridView1.CurrentCell.Value))
        End If
    End Sub

    ''' <summary>
    ''' Sets the selection colour back to LightSkyBlue, which the lookups change to White when a
    ''' code is not found. A click in column 0 selects the whole row, and any error in the handler
    ''' is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try

            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightSkyBlue

            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    Me.DataGridView1.CurrentRow.Selected = True
                End If
            End If

            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Fetches every eligible item, then counts the rows whose trimmed code1 and code2 joined
    ''' together equal the grid's column 3. There are three outcomes: no match, exactly one match,
    ''' or several matches.
    ''' </summary>
    Private Function test_code_kala() As Boolean

        Dim i, sh_hadaf, teedad_kala As Integer
        Dim radif As Integer = 0

        Try
            Dim ad As New SqlDataAdapter
            Dim ds As New DataSet
            ad.SelectCommand = New SqlCommand
            ad.SelectCommand.Connection = Form_voroda.con
            ad.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  and (amval='1')) "
            ad.SelectCommand.CommandType = CommandType.Text
            ad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ad.Fill(ds, "kala")

            sh_hadaf = 0
            teedad_kala = 0

            For i = 0 To ds.Tables("kala").Rows.Count - 1
                ' Example: a row with "12" and "005" gives "12005", but so does "120" with "05",
                ' which is how more than one row can match.
                If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    sh_hadaf = 1
                    radif = i
                    teedad_kala = teedad_kala + 1
                End If
            Next

            ' No match: the row is reset (code columns 3, 12 and 13 to 0, text columns 4 and 8 to
            ' "") after the error message, and the function returns False.
            If sh_hadaf = 0 Then
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
                j = Me.DataGridView1.CurrentCell.RowIndex : k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CurrentRow.Cells(3).Value = 0
                Me.DataGridView1.CurrentRow.Cells(4).Value = ""
                Me.DataGridView1.CurrentRow.Cells(8).Value = ""
                Me.DataGridView1.CurrentRow.Cells(12).Value = 0
                Me.DataGridView1.CurrentRow.Cells(13).Value = 0

                Return False
            ElseIf teedad_kala = 1 Then
                Me.DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(radif).Item(2).ToString)
                Me.DataGridView1.CurrentRow.Cells(8).Value = Trim(ds.Tables("kala").Rows(radif).Item(3).ToString)

                Me.DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(radif).Item(0).ToString)
                Me.DataGridView1.CurrentRow.Cells(13).Value = Trim(ds.Tables("kala").Rows(radif).Item(1).ToString)
                max_shamvalKala()
                Return True
            Else
                ' The filter must be built before column 3 is reset below, or it would hold
                ' code_k=0. Val keeps it numeric, e.g. " and code_k=12005 ".
                Form_select_kalaa.s = " and code_k=" & Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString) & " "
                j = Me.DataGridView1.CurrentCell.RowIndex : k = Me.DataGridView1.CurrentCell.ColumnIndex

                test_code_kala = False

                Me.DataGridView1.CurrentRow.Cells(4).Value = ""
                Me.DataGridView1.CurrentRow.Cells(3).Value = 0
                Me.DataGridView1.CurrentRow.Cells(8).Value = ""
                Me.DataGridView1.CurrentRow.Cells(12).Value = 0
                Me.DataGridView1.CurrentRow.Cells(13).Value = 0

                ' Modal: this blocks until the dialog closes, and the function then returns the
                ' False already assigned.
                Form_select_kalaa.ShowDialog()

            End If


            ' An exception anywhere in the lookup is swallowed, and the function then returns the
            ' Boolean default, False.
            ds = Nothing
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Same lookup and matching as test_code_kala, with two differences: a single match fills the
    ''' columns without calling max_shamvalKala, and several matches leave the row untouched and
    ''' return False.
    ''' </summary>
    Private Function test_code_kala1() As Boolean

        Dim i, sh_hadaf, teedad_kala As Integer
        Dim radif As Integer = 0

        Try
            Dim ad As New SqlDataAdapter
            Dim ds As New DataSet
            ad.SelectCommand = New SqlCommand
            ad.SelectCommand.Connection = Form_voroda.con
            ad.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  and (amval='1')) "
            ad.SelectCommand.CommandType = CommandType.Text
            ad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ad.Fill(ds, "kala")

            sh_hadaf = 0
            teedad_kala = 0

            For i = 0 To ds.Tables("kala").Rows.Count - 1
                If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                    sh_hadaf = 1
                    radif = i
                    teedad_kala = teedad_kala + 1
                End If
            Next

            ' No match: the same reset and message as test_code_kala, recording j and k first.
            If sh_hadaf = 0 Then
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
                j = Me.DataGridView1.CurrentCell.RowIndex : k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CurrentRow.Cells(3).Value = 0
                Me.DataGridView1.CurrentRow.Cells(4).Value = ""
                Me.DataGridView1.CurrentRow.Cells(8).Value = ""
                Me.DataGridView1.CurrentRow.Cells(12).Value = 0
                Me.DataGridView1.CurrentRow.Cells(13).Value = 0

                Return False
            ElseIf teedad_kala = 1 Then
                Me.DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("kala").Rows(radif).Item(2).ToString)
                Me.DataGridView1.CurrentRow.Cells(8).Value = Trim(ds.Tables("kala").Rows(radif).Item(3).ToString)

                Me.DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(radif).Item(0).ToString)
                Me.DataGridView1.CurrentRow.Cells(13).Value = Trim(ds.Tables("kala").Rows(radif).Item(1).ToString)

                Return True
            Else

            End If


            ds = Nothing
        Catch ex As Exception
        End Try
    End Function
End Class
