' Part of a form that edits DaramadTax1 records through a grid. It checks an account code typed
' into the grid against hasab_kol, fills the row's sub-codes and item name and unit, moves between
' records by code_s, switches a group of input controls on or off, and writes a number out in
' words. Every query is filtered by salmali and the shared values code_a, code_sh, code_b, code_da
' and code_dy. test_code_hasab fills cells 14–18 before it calls NameKala, which reads those same
' cells. Option Compare Text makes the string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports calriro.fensaroTexbox
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds an extra code_h filter clause only while the selection dialog in test_code_hasab is
    ''' open. It is reset to an empty string right after that dialog closes.
    ''' </summary>
    Public s3 As String

    ''' <summary>
    ''' Looks up the code in column 2 of the current row, and the number of matching rows decides
    ''' the outcome: none is an error, several need a choice, and exactly one fills the row.
    ''' </summary>
    Private Function test_code_hasab() As Boolean
        Try
            Dim DsView As New DataTable
            ' ShartCodeHesab is placed directly in front of "salmali=", so it must be empty or end
            ' with a connector such as "and ". Single quotes in the typed code are doubled so they
            ' stay inside the SQL literal.
            DsView = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2,name_h from hasab_kol where  " & ShartCodeHesab & " salmali=" & Trim(id_salmali) & " and code_h='" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            Select Case DsView.Rows.Count

                Case Is < 1
                    ' No account matches. The cell is cleared and the row index is kept in j
                    ' before the error message is shown.
                    DataGridView1.CurrentCell.Value = ""
                    j = DataGridView1.CurrentCell.RowIndex
                    Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Try

                Case Is > 1
                    ' Several accounts share this code_h. The clause is stored in s3 and the cell
                    ' is cleared before the modal selection dialog opens.
                    s3 = " and code_h='" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()), "'", "''") & "'"
                    DataGridView1.CurrentCell.Value = ""


                    Form_entakhab_hasab1a.noe = 210
                    Form_entakhab_hasab1a.ShowDialog()
                    m = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    s3 = ""

                Case Is = 1
                    ' Copies columns 1–5 of the single match, code_g through code_t2, into cells
                    ' 14–18. Val turns each into a number, so a stored "012" becomes 12.
                    DataGridView1.CurrentRow.Cells(14).Value = Val(DsView.Rows(0).Item(1).ToString)
                    DataGridView1.CurrentRow.Cells(15).Value = Val(DsView.Rows(0).Item(2).ToString)
                    DataGridView1.CurrentRow.Cells(16).Value = Val(DsView.Rows(0).Item(3).ToString)
                    DataGridView1.CurrentRow.Cells(17).Value = Val(DsView.Rows(0).Item(4).ToString)
                    DataGridView1.CurrentRow.Cells(18).Value = Val(DsView.Rows(0).Item(5).ToString)

                    ' Must come after cells 14–18 are filled, because NameKala builds its query
                    ' from those cells.
                    Call NameKala()

            End Select


        Catch ex As Exception
            ' Any failure, including a null cell value in column 2, is reported in a message box
            ' and not rethrown.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Function
    ''' <summary>
    ''' Finds the item name and unit for the codes in cells 14–18 of the current row and writes them
    ''' into cells 4 and 5. If nothing matches, those cells keep their old values.
    ''' </summary>
    Public Function NameKala() As Boolean
        Try
            Dim DsView As New DataTable

            Dim da = New SqlDataAdapter()
            da.SelectCommand = New SqlCommand With {.Connection = ClsFunction.setcon()}
            da.SelectCommand.CommandText = "select NameKala,UnitName  from tafsili_hasabKala  where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            ' If(x, "") sends an empty string instead of Nothing, so every parameter always has a
            ' value.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(Trim(id_salmali), ""))
            ' An empty cell, where Value is Nothing, makes ToString throw. The Catch below shows
            ' that error.
            da.SelectCommand.Parameters.AddWithValue("@code_g", Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@code_m", Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@code_t", Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@code_t2", Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(DsView)
            If DsView.Rows.Count > 0 Then
                ' Only the first matching row is used, even if several rows match.
                DataGridView1.CurrentRow.Cells(4).Value = Trim(DsView.Rows(0).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(5).Value = Trim(DsView.Rows(0).Item(1).ToString)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function


    ''' <summary>
    ''' Whenever ListBox1 receives focus, the focus is moved straight to BindingNavigator1, so the
    ''' list box never keeps the input focus.
    ''' </summary>
    Private Sub TextBox11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>
    ''' Previous record: looks for the largest code_s that is smaller than the one in TextBox1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        '---------Max----------------
        Try
            ' Commits any pending grid edit first. Errors from EndEdit are ignored so that
            ' navigation still runs.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim da = New SqlDataAdapter()
        Dim ds = New DataSet()
        da.SelectCommand = New SqlCommand With {.Connection = ClsFunction.setcon()}
        ' With TextBox1 empty, the value from max_cod() is used as the upper bound instead.
        If Trim(TextBox1.Text) = "" Then
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  DaramadTax1  where  code_s < @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            da.SelectCommand.Parameters.AddWithValue("@code_s", If(CStr(max_cod()), ""))
        Else
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  DaramadTax1  where  code_s < @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        End If
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        ' MAX with no GROUP BY returns exactly one row, which is NULL when nothing matches. So
        ' Rows(0) always exists, and at the first record TextBox1 stays unchanged.
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
        ds = Nothing


    End Sub

    ''' <summary>
    ''' Next record: looks for the smallest code_s that is greater than TextBox1. At the last record
    ''' MIN returns NULL and TextBox1 is left as it is.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        '----------min--------
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da = New SqlDataAdapter()
        Dim ds = New DataSet()
        da.SelectCommand = New SqlCommand With {.Connection = ClsFunction.setcon()}
        da.SelectCommand.CommandText = "SELECT min(code_s)  FROM  DaramadTax1  where  code_s > @code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
    End Sub

    ''' <summary>
    ''' First record: the smallest code_s for the current salmali and shared codes. It does not
    ''' depend on TextBox1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        '-------------------------min------------
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da = New SqlDataAdapter()
        Dim ds = New DataSet()
        da.SelectCommand = New SqlCommand With {.Connection = ClsFunction.setcon()}
        da.SelectCommand.CommandText = "SELECT min(code_s)  FROM  DaramadTax1  where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Last record: the largest code_s for the current salmali and shared codes.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        '-----------max----------
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da = New SqlDataAdapter()
        Dim ds = New DataSet()
        da.SelectCommand = New SqlCommand With {.Connection = ClsFunction.setcon()}
        da.SelectCommand.CommandText = "SELECT max(code_s)  FROM  DaramadTax1  where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
    End Sub


    ''' <summary>
    ''' A lone "0" is cleared. Clear raises TextChanged again with empty text, and that inner run
    ''' makes the same enable or disable decision before the outer one finishes.
    ''' </summary>
    Private Sub t4textChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        If t4.Text.Trim = "0" Then t4.Clear()
        ' Locks the eight controls below when t4 holds a positive amount or its Tag holds a
        ' non-zero value. For example, t4 "250" locks them, while an empty t4 with an empty Tag
        ' unlocks them.
        If Val(t4.Text) > 0 Or Val(t4.Tag) <> 0 Then

            Me.TextBox2.Enabled = False
            Me.TextBox3.Enabled = False
            Me.TIdBank.Enabled = False
            Me.ComboBox19.Enabled = False
            Me.ComboBox1.Enabled = False
            Me.ComboBox2.Enabled = False
            Me.TextBoxX4.Enabled = False
            Me.ShGarardad.Enabled = False

        Else

            Me.TextBox2.Enabled = True
            Me.TextBox3.Enabled = True
            Me.TIdBank.Enabled = True
            Me.ComboBox19.Enabled = True
            Me.ComboBox1.Enabled = True
            Me.ComboBox2.Enabled = True
            Me.TextBoxX4.Enabled = True
            Me.ShGarardad.Enabled = True

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        Form_tarif_hasab.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the dialog only while the main form's menu item is enabled, and passes Val(id_salmali)
    ''' as sal.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Main_mali_a1.تعریفمراکزهزینهToolStripMenuItem.Enabled = False Then
            Exit Sub
        Else
            Form_tarif_hasab_Vabaste.sal = Val(id_salmali)
            Form_tarif_hasab_Vabaste.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Writes out only the digits above the lowest three. With 1234000, Temp is padded to 15
    ''' characters, the group "234" fills slot 4 (thousands) and "001" fills slot 3 (millions). Any
    ''' value in the last three digits is ignored. tabdel_harf adds those digits through Three.
    ''' </summary>
    Function Adad(ByVal [Number] As Double) As String

        If [Number] = 0 Then
            Return "صفر"
        End If

        Dim i As Byte
        Dim n As Byte
        Dim ThreeDigit(4) As Double '0 To 4
        Dim GotNumber As Boolean
        Dim Temp As String

        Temp = Trim$(Str$([Number])) 'convert number to string then trim it
        n = Len(Temp)
        ' Numbers whose text form is longer than 15 characters return a fixed message instead of
        ' words.
        If n > 15 Then Return "بسيار بزرگ"

        '*** add 15 - n zero to leftend of Temp to have sure lentgh
        '*** is dividble to 3
        For i = 1 To 15 - n
            Temp = "0" & Temp
        Next i

        Try
            '*** make group of three digit and save is array
            For i = 1 To Int(n / 3 + 0.99)
                ' Reads the 3-character group that starts at 3*(4-i)+1, so for i=1 the group is
                ' characters 10–12 and for i=2 it is characters 7–9. Characters 13–15 are never
                ' read.
                ThreeDigit(4 - i + 1) = Val(Mid(Temp, 3 * (4 - i) + 1, 3))
            Next i
        Catch ex As Exception
        End Try

        GotNumber = False
        Temp = ""

        For i = 0 To 4
            If ThreeDigit(i) <> 0 Then
                Select Case i
                    Case 1
                        Temp = Temp & Three(CInt(ThreeDigit(i))) & " تريليون"
                        GotNumber = True
                    Case 2
                        ' IIf inserts the connector " و " only after an earlier group has already
                        ' produced words.
                        Temp = Temp & IIf(GotNumber, " و ", "") & Three(CInt(ThreeDigit(i))) & " ميليارد"
                        GotNumber = True
                    Case 3
                        Temp = Temp & IIf(GotNumber, " و ", "") & Three(CInt(ThreeDigit(i))) & " ميليون"
                        GotNumber = True
                    Case 4
                        Temp = Temp & IIf(GotNumber, " و ", "") & Three(CInt(ThreeDigit(i))) & " هزار"
                        GotNumber = True
                    Case 5
                        Temp = Temp & IIf(GotNumber, " و ", "") & Three(CInt(ThreeDigit(i)))
                End Select
            End If
        Next i
        Return Temp
    End Function

    ''' <summary>
    ''' Spells a value from 0 to 999 in words. Zero returns an empty string, which callers use as
    ''' the test for "no last three digits".
    ''' </summary>
    Function Three(ByVal [Number] As Integer) As String

        Dim Temp As String = ""
        Dim i, n As Long
        Dim ThreeDigit(2) As Byte

        n = Len(Trim$(Str$([Number])))

        If [Number] = 0 Then Return ""

        If [Number] = 100 Then Return "يكصد"

        If n = 2 Then ThreeDigit(0) = 0
        If n = 1 Then ThreeDigit(0) = 0 : ThreeDigit(1) = 0

        For i = 1 To n
            ' Takes digits from the right of the text, so ThreeDigit(2) holds the units, (1) the
            ' tens and (0) the hundreds. Each character is converted to Byte implicitly.
            ThreeDigit(2 - i + 1) = Mid(Trim$(Str$([Number])), n - i + 1, 1)
        Next i

        Select Case ThreeDigit(0)
            Case 1 : Temp = "يكصد"
            Case 2 : Temp = "دويست"
            Case 3 : Temp = "سيصد"
            Case 4 : Temp = "چهارصد"
            Case 5 : Temp = "پانصد"
            Case 6 : Temp = "ششصد"
            Case 7 : Temp = "هفتصد"
            Case 8 : Temp = "هشتصد"
            Case 9 : Temp = "نهصد"
        End Select

        Select Case ThreeDigit(1)
            Case 1
                ' A tens digit of 1 selects one word for the whole value 10–19, so the units step
                ' below is skipped.
                Select Case ThreeDigit(2)
                    Case 0 : Temp = Temp & " و ده"
                    Case 1 : Temp = Temp & " و يازده"
                    Case 2 : Temp = Temp & " و دوازده"
                    Case 3 : Temp = Temp & " و سيزده"
                    Case 4 : Temp = Temp & " و چهارده"
                    Case 5 : Temp = Temp & " و پانزده"
                    Case 6 : Temp = Temp & " و شانزده"
                    Case 7 : Temp = Temp & " و هفده"
                    Case 8 : Temp = Temp & " و هجده"
                    Case 9 : Temp = Temp & " و نوزده"
                End Select

            Case 2 : Temp = Temp & " و بيست"
            Case 3 : Temp = Temp & " و سي"
            Case 4 : Temp = Temp & " و چهل"
            Case 5 : Temp = Temp & " و پنجاه"
            Case 6 : Temp = Temp & " و شصت"
            Case 7 : Temp = Temp & " و هفتاد"
            Case 8 : Temp = Temp & " و هشتاد"
            Case 9 : Temp = Temp & " و نود"
        End Select

        If ThreeDigit(1) <> 1 Then
            Select Case ThreeDigit(2)
                Case 1 : Temp = Temp & " و يك"
                Case 2 : Temp = Temp & " و دو"
                Case 3 : Temp = Temp & " و سه"
                Case 4 : Temp = Temp & " و چهار"
                Case 5 : Temp = Temp & " و پنج"
                Case 6 : Temp = Temp & " و شش"
                Case 7 : Temp = Temp & " و هفت"
                Case 8 : Temp = Temp & " و هشت"
                Case 9 : Temp = Temp & " و نه"
            End Select
        End If

        ' Every part is prefixed with " و ". For one- and two-digit values, the leading 3
        ' characters are cut so the text does not start with the connector. For example, 45
        ' becomes the tens word, the connector, then the units word.
        Three = IIf(n < 3, Mid$(Temp, 4, Len(Temp) - 3), Temp)

    End Function

    ''' <summary>
    ''' Spells the amount in TextboxX_fensaro4 followed by the currency word. The text is split into
    ''' its last three digits and everything above them.
    ''' </summary>
    Function tabdel_harf() As String
        Dim mab_horofi As String = ""
        If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then
            ' If the last three digits are all zero, Three returns "" and only the upper part is
            ' spelled. For example, "5000" is passed to Adad as 5000.
            If Trim(Three(CInt(Mid(Trim(TextboxX_fensaro4.Text), (Len(Trim(TextboxX_fensaro4.Text)) - 2), 3)))) = "" Then
                mab_horofi = Adad(CDbl((Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000"))) & " ریال"
            Else
                ' For "1234567", Adad receives 1234000 and Three receives 567. The two results are
                ' joined with the connector.
                mab_horofi = Adad(CDbl(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3))) & " ریال"
            End If
        Else
            ' Amounts of three characters or fewer go straight to Three through Val. For "0" this
            ' gives an empty word followed by the currency word.
            mab_horofi = Three(CInt((Trim(CStr(Val(TextboxX_fensaro4.Text)))))) & " ریال"
        End If
        Return mab_horofi
    End Function

End Class
