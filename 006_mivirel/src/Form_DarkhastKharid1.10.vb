Imports System.Data.SqlClient

' The purchase request's own routines (new form, opening a request, next line number, the date
' check) on Darkhastkharid1/Darkhastkharid2, after its twin Form_DarkhastKharid2.
Partial Public Class Form_DarkhastKharid1

    ''' <summary>The next line number of request t1.</summary>
    Private Function max_r() As Integer
        Dim cmd As New SqlCommand("SELECT max(r) FROM Darkhastkharid2 where code_g=@code_g and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_g", Val(t1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            Return Val(cmd.ExecuteScalar() & "") + 1
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Opens request t1: loads it when its header exists, else writes the header (falag 1) and its
    ''' first line.
    ''' TextBox22 then holds the number this form has open.
    ''' </summary>
    Private Sub insert1_aval()
        Dim cmd As New SqlCommand("SELECT count(*) FROM Darkhastkharid1 where code_g=@code_g and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_g", Val(t1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            If Val(cmd.ExecuteScalar() & "") > 0 Then
                TextBox22.Text = Trim(t1.Text)
                db_show1()
                Exit Sub
            End If
            Dim CmdAdd As New SqlCommand("insert into Darkhastkharid1(salmali,code_g,date,falag,sharh,DateHavale)values(@salmali,@code_g,@date,@falag,@sharh,@DateHavale)", Form_voroda.con)
            CmdAdd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            CmdAdd.Parameters.AddWithValue("@code_g", Val(t1.Text))
            CmdAdd.Parameters.AddWithValue("@date", Trim(t2.Text))
            CmdAdd.Parameters.AddWithValue("@falag", 1)
            CmdAdd.Parameters.AddWithValue("@sharh", Trim(t7.Text))
            CmdAdd.Parameters.AddWithValue("@DateHavale", Trim(th.Text))
            CmdAdd.ExecuteNonQuery()
            TextBox22.Text = Trim(t1.Text)
            ' Its first, empty line, which insert2 then follows.
            CmdAdd = New SqlCommand("insert into Darkhastkharid2(salmali,code_g,r,tadad,mab_v)values(@salmali,@code_g,1,0,0)", Form_voroda.con)
            CmdAdd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            CmdAdd.Parameters.AddWithValue("@code_g", Val(t1.Text))
            CmdAdd.ExecuteNonQuery()
            db_show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Clears the form for a new request, unless the open one has unregistered lines.</summary>
    Private Sub ne()
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            t1.Clear()
            TextBox22.Clear()
            t2.Text = RTrim(Form_main.data1)
            th.Text = RTrim(Form_main.data1)
            t2.Enabled = True
            t3.Text = ""
            t5.Text = ""
            t7.Clear()
            t8.Clear()
            t9.Clear()
            t10.Clear()
            tt1.Text = ""
            tt2.Text = ""
            ttt1.Clear()
            ttt2.Clear()
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox10.Text = ""
            code_g = 0 : code_k = 0 : code_m = 0 : code_t1 = 0 : code_t2 = 0 : code_v1 = 0 : code_v2 = 0
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            j = -1
            k = -1
            Me.ActiveControl = t2
            t2.SelectAll()
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>True when the date in t2 is a date inside the fiscal year shown.</summary>
    Private Function data() As Boolean
        If Not IsDate(ShamsiToMiladi(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Return False
        End If
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT shoro,payan FROM sal_mali where code=@code", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(codesalmali))
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If Trim(t2.Text) < Trim(dt.Rows(0)(0).ToString) Or Trim(t2.Text) > Trim(dt.Rows(0)(1).ToString) Then
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در سال مالی جاری نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Return False
            End If
        End If
        Return True
    End Function
End Class
