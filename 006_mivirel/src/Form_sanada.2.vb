' Creates and checks accounting documents for the current fiscal year. A header row goes into
' sanad1 and numbered article rows go into sanad2, both keyed by salmali and code_s. The Enter key
' on TextBox2 and TextBox3 drives the flow: chek_date validates the date typed in TextBox2, then
' insert creates the document if the grid is empty, and insert2 appends further articles from the
' grid. TextBox6 holds the code of the document this form created; TextBox3 refuses to proceed
' when it differs from TextBox1. date_m is shared state that chek_date fills and compares against.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports mivirel.ClsFunction
Imports mivirel.ReportClass
Imports System.Data.Sql
Imports System.Data
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_sanada
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Gregorian form of the TextBox2 date, set on each chek_date call and compared against the
    ''' neighbouring documents' dates.
    ''' </summary>
    Dim date_m As String
    ''' <summary>
    ''' When this equals 1, Enter in TextBox2 is refused with an error naming the document number in
    ''' TextBox1, before any date check runs.
    ''' </summary>
    Dim karbar As Integer
    
    ''' <summary>
    ''' Returns True only when the date lies inside the fiscal year, is not earlier than the latest
    ''' date among lower-coded documents, and is not later than the earliest date among higher-coded
    ''' documents. A date after Form_main.data1 also needs a Yes answer. Every False path re-enables
    ''' and selects TextBox2.
    ''' </summary>
    Private Function chek_date() As Boolean
        ' ShamsiToMiladi converts the typed date, and IsDate decides whether it is valid. Nothing
        ' else in the function runs when the result fails that test.
        date_m = ShamsiToMiladi(TextBox2.Text)
        If IsDate(date_m) = False Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            chek_date = False
        Else
            Dim da As New SqlDataAdapter, ds As New DataSet
            Dim a_taghtim As Integer, b_taghtim As Integer
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Looks up the fiscal-year row by name. The value passed is namesalmali from its
            ' eleventh character to the end, right-trimmed; for example, a 20-character value
            ' yields its last 10 characters.
            da.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            da.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            da.SelectCommand.CommandType = CommandType.Text
            ' The fiscal year must have a matching row, because the range test below reads Rows(0)
            ' outside any Try, and an empty table throws there.
            da.Fill(ds, "sal_mali1")
            Try
                a_taghtim = DateDiff("d", date_m, ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(2).ToString))
                b_taghtim = DateDiff("d", date_m, ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(3).ToString))
            Catch ex As Exception
            End Try
            ' Columns 2 and 3 are the fiscal-year start and end dates. They are compared as
            ' trimmed strings, so ordering holds only when both sides use the same fixed-width
            ' date layout.
            If Trim(TextBox2.Text) >= Trim(ds.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox2.Text) <= Trim(ds.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                ' With no code typed in TextBox1 the document is new, so code_max() stands in as
                ' its code when finding neighbouring documents.
                If Trim(TextBox1.Text) = "" Then
                    da.SelectCommand.Parameters.Clear()
                    ' MAX without GROUP BY always returns one row, which is DBNull when no
                    ' lower-coded document exists in this year. The test below relies on that to
                    ' tell whether a previous document exists.
                    da.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where code_s<@code_s and salmali=@salmali"
                    da.SelectCommand.Parameters.AddWithValue("@code_s", CStr(code_max()))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "max")
                    da.SelectCommand.Parameters.Clear()
                    ' MIN over higher codes likewise gives one row, DBNull when this is the last
                    ' document. The same ds is reused, so "max" and "min" become separate tables
                    ' in it.
                    da.SelectCommand.CommandText = "SELECT min(date)  FROM  sanad1  where code_s >@code_s and salmali=@salmali"
                    da.SelectCommand.Parameters.AddWithValue("@code_s", CStr(code_max()))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "min")
                Else
                    ' For an existing code the neighbours are found from the typed number. Val
                    ' strips non-numeric text, so "12a" searches around 12.
                    da.SelectCommand.Parameters.Clear()
                    da.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where code_s<@code_s and salmali=@salmali"
                    da.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "max")
                    da.SelectCommand.Parameters.Clear()
                    da.SelectCommand.CommandText = "SELECT min(date)  FROM  sanad1  where code_s >@code_s and salmali=@salmali"
                    da.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "min")
                End If
                ' Four cases follow: both neighbours present, only a previous one, only a next
                ' one, or neither. Each case checks only the bounds that exist and then applies
                ' the same system-date prompt.
                If Not IsDBNull(ds.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                        If date_m >= ShamsiToMiladi(ds.Tables("max").Rows(0).Item(0)) Then
                            If date_m <= ShamsiToMiladi(ds.Tables("min").Rows(0).Item(0)) Then
                                ' A date later than Form_main.data1 is accepted only if the user
                                ' answers Yes. A No leaves the Boolean return at its default
                                ' False.
                                If date_m > ShamsiToMiladi(RTrim(Form_main.data1)) Then
                                    Dim p As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    If p = Windows.Forms.DialogResult.Yes Then chek_date = True
                                Else
                                    chek_date = True
                                End If
                            Else
                                chek_date = False
                                Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                        Else
                            chek_date = False
                            Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    Else
                        ' No later document exists, so only the lower bound from previous
                        ' documents applies.
                        If date_m >= ShamsiToMiladi(ds.Tables("max").Rows(0).Item(0)) Then
                            If date_m > ShamsiToMiladi(RTrim(Form_main.data1)) Then
                                Dim p As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                If p = Windows.Forms.DialogResult.Yes Then chek_date = True
                            Else
                                chek_date = True
                            End If
                        Else
                            ' This rejection sets no value, so the function returns its default
                            ' False.
                            Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    End If
                Else
                    ' No earlier document exists, so only the upper bound from the next document
                    ' applies.
                    If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                        If date_m <= ShamsiToMiladi(ds.Tables("min").Rows(0).Item(0)) Then
                            If date_m > ShamsiToMiladi(RTrim(Form_main.data1)) Then
                                Dim p As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                If p = Windows.Forms.DialogResult.Yes Then chek_date = True
                            Else
                                chek_date = True
                            End If
                        Else
                            chek_date = False
                            Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    Else
                        ' The year has no other documents, so the only check left is against the
                        ' system date.
                        If date_m > ShamsiToMiladi(RTrim(Form_main.data1)) Then
                            Dim p As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            If p = Windows.Forms.DialogResult.Yes Then chek_date = True
                        Else
                            chek_date = True
                        End If
                    End If
                End If
            Else
                Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                chek_date = False
            End If
        End If
        ' On any rejection the cursor goes back to the date box with its text selected for
        ' retyping.
        If chek_date = False Then TextBox2.Enabled = True : Me.ActiveControl = TextBox2 : TextBox2.SelectAll()
    End Function
   
    ''' <summary>
    ''' Enter validates the date and, on success, moves to TextBox3 and calls sabt1. The Up arrow
    ''' moves back to the document-number box.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If karbar = 1 Then
                Call Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If chek_date() Then
                Me.ActiveControl = TextBox3
                Call sabt1()
                TextBox3.SelectAll()
            Else
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Creates only the sanad1 header with falag set to True, and only when no closing record
    ''' exists and the code is not already stored. No article row is added.
    ''' </summary>
    Private Function insert_a() As Boolean
        ' Any yaft_sanad_kol row with noe 1 or 2 for this year means the accounts are closed. This
        ' variant then does nothing silently.
        Dim dtc As DataTable = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
        If dtc.Rows.Count > 0 Then

        Else
            Dim da As New SqlDataAdapter, ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            
            da.SelectCommand.CommandText = "SELECT code_s FROM  sanad1  where code_s=@code_s and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad50")
            ' The header is inserted only when no sanad1 row with this code exists, which prevents
            ' a duplicate header for the same code and year.
            If ds.Tables("sanad50").Rows.Count < 1 Then
                Dim cm As New SqlCommand
                cm.Connection = Form_voroda.con
                cm.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati,falag)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati,@falag)"
                cm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cm.Parameters.AddWithValue("@code_s", TextBox1.Text)
                cm.Parameters.AddWithValue("@date", TextBox2.Text)
                cm.Parameters.AddWithValue("@sharh", TextBox3.Text)
                cm.Parameters.AddWithValue("@taraz", False)
                cm.Parameters.AddWithValue("@sabt", False)
                cm.Parameters.AddWithValue("@sabt_gati", False)
                cm.Parameters.AddWithValue("@falag", True)
                Try
                    ' On success TextBox6 takes the code, marking the document as opened by this
                    ' form. A failed insert is swallowed and leaves TextBox6 unchanged.
                    cm.ExecuteNonQuery()
                    TextBox6.Text = Trim(TextBox1.Text)

                Catch ex As Exception

                End Try

            End If
        End If
    End Function
    ''' <summary>
    ''' Creates a new document: first an empty article row r=1 in sanad2, then the sanad1 header
    ''' with all status flags False. If the header already exists, insert1 adds an r=1 article
    ''' instead. Closed accounts are refused with an error.
    ''' </summary>
    Private Function insert() As Boolean
        Dim dtc As DataTable = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
        If dtc.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, " حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim da As New SqlDataAdapter, ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT code_s FROM  sanad1  where code_s=@code_s and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad50")
            ' When TextBox1 is blank this lookup searches for an empty code and finds nothing, so
            ' a blank box always leads to a new document.
            If ds.Tables("sanad50").Rows.Count < 1 Then
                Dim cm1 As New SqlCommand
                cm1.Connection = Form_voroda.con
                cm1.CommandText = "insert into sanad2(salmali,code_s,r,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                cm1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                ' The sanad2 and sanad1 rows each call code_max() separately. Both get the same
                ' code only if nothing changes that value between the two calls.
                If Trim(TextBox1.Text) = "" Then
                    cm1.Parameters.AddWithValue("@code_s", code_max())
                Else
                    cm1.Parameters.AddWithValue("@code_s", TextBox1.Text)
                End If
                cm1.Parameters.AddWithValue("@r", 1)
                cm1.Parameters.AddWithValue("@sharh_artical", "")
                cm1.Parameters.AddWithValue("@mablag_bad", 0)
                cm1.Parameters.AddWithValue("@mablag_bas", 0)
                cm1.Parameters.AddWithValue("@sh_atf", 0)
                cm1.Parameters.AddWithValue("@noe_atf", "")
                cm1.ExecuteNonQuery()

                Dim cm As New SqlCommand
                cm.Connection = Form_voroda.con
                cm.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
                cm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                If Trim(TextBox1.Text) = "" Then
                    cm.Parameters.AddWithValue("@code_s", code_max())
                    ' TextBox6 records the new code, so the TextBox1/TextBox6 match checked in
                    ' TextBox3_KeyDown succeeds for this document.
                    TextBox6.Text = code_max()
                Else
                    cm.Parameters.AddWithValue("@code_s", TextBox1.Text)
                End If

                cm.Parameters.AddWithValue("@date", TextBox2.Text)
                cm.Parameters.AddWithValue("@sharh", TextBox3.Text)
                cm.Parameters.AddWithValue("@taraz", False)
                cm.Parameters.AddWithValue("@sabt", False)
                cm.Parameters.AddWithValue("@sabt_gati", False)
                cm.ExecuteNonQuery()
                ' After a new document is saved, TextBox1 shows code_max() minus one; if
                ' code_max() returns 8 at this point, the box shows 7. An existing code instead
                ' reloads the grid through data_show3.
                If Trim(TextBox1.Text) = "" Then
                    TextBox1.Clear()
                    TextBox1.Text = code_max() - 1
                Else
                    data_show3()
                End If
            Else
                Call insert1()
            End If
        End If
    End Function
    ''' <summary>
    ''' Adds article r=1 with empty text and zero amounts to the document coded in TextBox1, then
    ''' reloads the grid. It does not check whether an r=1 row already exists.
    ''' </summary>
    Private Sub insert1()
        Dim cm As New SqlCommand
        cm.Connection = Form_voroda.con
        cm.CommandText = "insert into sanad2(salmali,code_s,r,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
        cm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cm.Parameters.AddWithValue("@code_s", TextBox1.Text)
        cm.Parameters.AddWithValue("@r", 1)
        cm.Parameters.AddWithValue("@sharh_artical", "")
        cm.Parameters.AddWithValue("@mablag_bad", 0)
        cm.Parameters.AddWithValue("@mablag_bas", 0)
        cm.Parameters.AddWithValue("@sh_atf", 0)
        cm.Parameters.AddWithValue("@noe_atf", "")
        cm.ExecuteNonQuery()
        data_show3()
    End Sub
    ''' <summary>
    ''' Appends the next article row when CheckBox2 is clear and the cursor is on the grid's last
    ''' row. That row must have column 1 filled and a nonzero amount in column 3 or column 4.
    ''' </summary>
    Private Sub insert2()
        If CheckBox2.Checked = False AndAlso DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 AndAlso Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" AndAlso (Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "0" OrElse Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "0") Then
            Dim da As New SqlDataAdapter, ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' MAX(r) returns one row even for a document with no articles. Its DBNull becomes ""
            ' through ToString, and Val("") is 0, so the new r is 1; an existing maximum of 4
            ' gives 5.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad509")
            If ds.Tables("sanad509").Rows.Count > 0 Then
                Dim cm As New SqlCommand
                cm.Connection = Form_voroda.con
                cm.CommandText = "insert into sanad2(salmali,code_s,r,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                cm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cm.Parameters.AddWithValue("@code_s", TextBox1.Text)
                cm.Parameters.AddWithValue("@r", Val(ds.Tables("sanad509").Rows(0).Item(0).ToString) + 1)
                ' The new row copies its description from column 2 of the current grid row, while
                ' the amounts start at zero.
                cm.Parameters.AddWithValue("@sharh_artical", DataGridView1.CurrentRow.Cells(2).Value)
                cm.Parameters.AddWithValue("@mablag_bad", 0)
                cm.Parameters.AddWithValue("@mablag_bas", 0)
                cm.Parameters.AddWithValue("@sh_atf", 0)
                cm.Parameters.AddWithValue("@noe_atf", "")
                cm.ExecuteNonQuery()
                data_show3()
                ' data_show3 rebuilds the grid, so the cursor is placed explicitly on column 1 of
                ' the new last row, and the two entry boxes are cleared for the next article.
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)
                TextBox7.Clear()
                TextBox8.Clear()
            End If
            ds = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Enter proceeds only when TextBox1 matches TextBox6, meaning this form created or claimed the
    ''' document. Otherwise it reports that another user has it open.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Trim(TextBox1.Text) = Trim(TextBox6.Text) Then


                    If chek_date() = False Then
                        Me.ActiveControl = TextBox2
                    Else

                        ' An empty grid means the document has no saved rows yet, so insert()
                        ' creates it before the grid gets focus.
                        If DataGridView1.Rows.Count < 1 Then
                            Call insert()
                        End If

                        ' The selection moves to column 1 of the first row, so editing starts in
                        ' that column rather than column 0.
                        If DataGridView1.Rows.Count > 0 Then
                            DataGridView1.CurrentRow.Selected = False
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                            DataGridView1.Rows(0).Cells(0).Selected = False
                            DataGridView1.Rows(0).Cells(1).Selected = True
                        End If
                        DataGridView1.Focus()
                    End If
                Else
                    Call Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
            If e.KeyCode = Keys.Up Then
                Me.ActiveControl = TextBox2
            End If
        Catch ex As Exception
            ' Errors from validation or inserts are shown in a message instead of ending the key
            ' handler.
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        ' sabt1 runs after every key press in TextBox3, not only Enter, and any exception it
        ' throws is discarded.
        Try
            sabt1()
        Catch ex As Exception
        End Try
      
    End Sub

End Class
