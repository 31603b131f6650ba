' Shows the payment records of table moro_pardakht for the year code codesalmali in DataGridView2,
' fills a status column and a per-row total, and writes the row count and column sums into the
' summary text boxes. Two Enter handlers send focus from a set of text boxes to one of the two
' grids, and Button7 closes the form. ShamsiToMiladi turns a yyyy/mm/dd Persian calendar string
' into a Gregorian short date string.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class Form_moro_daryaft_pardakhta
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button11 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button22 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering TextBox21, TextBox18, TextBox15 or TextBox11 moves focus at once to DataGridView1,
    ''' so these boxes cannot keep the keyboard focus.
    ''' </summary>
    Private Sub TextBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.Enter, TextBox18.Enter, TextBox15.Enter, TextBox11.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Same redirect for the second group of text boxes, which sends focus to DataGridView2.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox24.Enter, TextBox12.Enter, TextBox1.Enter, TextBox13.Enter, TextBox25.Enter, TextBox23.Enter
        Me.ActiveControl = DataGridView2
    End Sub

    ''' <summary>
    ''' Expects exactly ten characters in yyyy/mm/dd form and reads the fixed substrings (0,4),
    ''' (5,2) and (8,2); for example "1399/01/05" gives year 1399, month 1, day 5. Text that is
    ''' non-numeric once slashes are removed, the wrong length, or an invalid date returns 0, which
    ''' comes back as the string "0".
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0
        Try
            If ShamsiDate.Length <> 10 Then Return 0
            Dim persianCalendar As System.Globalization.PersianCalendar = New System.Globalization.PersianCalendar
            ' The time is set to midnight in the Persian era; an out-of-range month or day throws
            ' and is caught below.
            Dim date2 As DateTime = persianCalendar.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            ' The output format follows the current culture's short date pattern.
            Return date2.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reloads DataGridView2 from the database on each call and recomputes the summary boxes from
    ''' the loaded rows.
    ''' </summary>
    Public Sub data_show1()
        Dim ds As New DataSet

        Dim st As New DataGridViewCellStyle
        st.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        Dim da As New SqlDataAdapter
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' The fields s1 through s10 are joined into the SQL text unchanged, so each must be empty
        ' or a valid SQL fragment that fits after the salmali condition.
        da.SelectCommand.CommandText = "SELECT  * from moro_pardakht where salmali = @salmali" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & " order by code_p "
        ' Appending "" turns a Nothing year code into an empty string, so the parameter always has
        ' a value.
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text


        ' Keeps the designer's columns, which the lines below bind by index; columns 2 and 11 stay
        ' unbound and are filled in the loop.
        DataGridView2.AutoGenerateColumns = False
        da.Fill(ds, "anbar")
        Dim dv As New DataView(ds.Tables("anbar"))
        ' The loop pairs grid row i with table row i, which relies on the view keeping the same
        ' code_p order as the query.
        dv.Sort = "code_p"
        DataGridView2.DataSource = dv

        DataGridView2.Columns(0).DataPropertyName = "code_p"
        DataGridView2.Columns(1).DataPropertyName = "date"


        DataGridView2.Columns(3).DataPropertyName = "sanad"

        DataGridView2.Columns(4).DataPropertyName = "code_dar"
        DataGridView2.Columns(5).DataPropertyName = "name2"


        DataGridView2.Columns(6).DataPropertyName = "code_pay"
        DataGridView2.Columns(7).DataPropertyName = "Expr1"
        DataGridView2.Columns(8).DataPropertyName = "vaghe_nagde"
        DataGridView2.Columns(9).DataPropertyName = "Expr5"
        DataGridView2.Columns(10).DataPropertyName = "Expr4"

        DataGridView2.Columns(12).DataPropertyName = "sum"


        Dim sum, sum11, p As Double

        sum11 = 0
        sum = 0
        p = 0
        Try
            If DataGridView2.Rows.Count > 0 Then

                For i As Integer = 0 To ds.Tables("anbar").Rows.Count - 1 Step 1


                    ' A nonzero third field of the record gives the first status text; zero, empty
                    ' or non-numeric text gives the second.
                    If Val(ds.Tables("anbar").Rows(i).Item(2).ToString) <> 0 Then
                        DataGridView2.Rows(i).Cells(2).Value = "ثبت شده"
                    Else
                        DataGridView2.Rows(i).Cells(2).Value = "پیش نویس"

                    End If
                    ' Val turns an empty or DBNull cell into 0, so for cells 1000, 250 and empty,
                    ' column 11 shows 1250.
                    DataGridView2.Rows(i).Cells(11).Value = Val(DataGridView2.Rows(i).Cells(8).Value.ToString) + Val(DataGridView2.Rows(i).Cells(9).Value.ToString) + Val(DataGridView2.Rows(i).Cells(10).Value.ToString)
                    sum = Val(DataGridView2.Rows(i).Cells(8).Value.ToString) + sum
                    sum11 = Val(DataGridView2.Rows(i).Cells(9).Value.ToString) + sum11
                    p = Val(DataGridView2.Rows(i).Cells(10).Value.ToString) + p
                Next
            End If
        Catch ex As Exception

        End Try
        ' The count shown is the number of grid rows, and the box below adds the three column
        ' sums, which equals the sum of all per-row totals.
        TextBox17.Text = DataGridView2.Rows.Count
        TextBox14.Text = sum
        TextBox20.Text = sum11
        TextBox19.Text = p
        TextBox16.Text = sum + sum11 + p

        Try
            ds = Nothing
            ds.Tables("anbar").Clear()


        Catch ex As Exception

        End Try


    End Sub
End Class
