Imports System.Data.SqlClient
Imports System.Globalization

''' <summary>
''' The work calendar of the chosen payroll year per employment type (p_tagvim_datagrid): for each
''' month the working days, hours and minutes and the holidays. TextBox4 is the employment type
''' (F1 picks it); Save rewrites the twelve months.
''' </summary>
Public Class A_Frm_Tagvim
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox4 As New TextBox
    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents SaveButton As New Button
    Friend WithEvents Label1 As New Label

    Public Sub New()
        Text = "تقویم کاری"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(560, 420)
        Label1.Text = "نوع استخدام (F1)"
        Label1.SetBounds(440, 12, 110, 20)
        TextBox4.SetBounds(340, 10, 90, 20)
        SaveButton.Text = "ذخیره"
        SaveButton.SetBounds(10, 8, 90, 24)
        DataGridView1.SetBounds(10, 40, 540, 370)
        DataGridView1.AllowUserToAddRows = False
        For Each c As String() In New String()() {New String() {"mah", "ماه"}, New String() {"rooz", "روز"}, New String() {"saat", "ساعت"}, New String() {"dagige", "دقیقه"}, New String() {"tatilat", "تعطیلات"}}
            DataGridView1.Columns.Add(c(0), c(1))
        Next
        DataGridView1.Columns(0).ReadOnly = True
        Controls.AddRange(New Control() {Label1, TextBox4, SaveButton, DataGridView1})
    End Sub

    Private Shared Function Cmd(ByVal sql As String, ByVal code_estekhdam As Integer) As SqlCommand
        Dim c As New SqlCommand(sql, ClsFunction.setcon())
        c.Parameters.AddWithValue("@salmali", id_salmali)
        c.Parameters.AddWithValue("@code_estekhdam", code_estekhdam)
        c.Parameters.AddWithValue("@code_a", code_a)
        c.Parameters.AddWithValue("@code_sh", code_sh)
        c.Parameters.AddWithValue("@code_b", code_b)
        c.Parameters.AddWithValue("@code_da", code_da)
        c.Parameters.AddWithValue("@code_dy", code_dy)
        Return c
    End Function

    Private Const Scope As String = " salmali=@salmali and code_estekhdam=@code_estekhdam and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>
    ''' Gives every employment type of the organisation a calendar for the chosen year where it has
    ''' none: each month's days as working days of 7 hours 20 minutes (the working day the decree
    ''' form sets on every calendar of the village councils), no holidays.
    ''' </summary>
    Public Sub settagvim99()
        If id_salmali = 0 Then Exit Sub
        Dim sal As Integer = If(DateSalentekhabi > 0, DateSalentekhabi, salsalmali())
        If sal < 1 Then Exit Sub
        Dim types As DataTable = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_a='" & code_a.Replace("'", "''") & "' and code_sh='" & code_sh.Replace("'", "''") & "' and code_b='" & code_b.Replace("'", "''") & "' and code_da='" & code_da.Replace("'", "''") & "' and code_dy='" & code_dy.Replace("'", "''") & "'", ClsFunction.DataType.DataTable)
        Dim pc As New PersianCalendar
        For Each t As DataRow In types.Rows
            Dim code As Integer = CInt(Val(t(0).ToString))
            If Val(Cmd("select count(*) from p_tagvim_datagrid where" & Scope, code).ExecuteScalar & "") > 0 Then Continue For
            For mah As Integer = 1 To 12
                Dim c As SqlCommand = Cmd("insert into p_tagvim_datagrid (salmali, code_estekhdam, mah, rooz, saat, dagige, Sabt, flag, tatilat, code_a, code_sh, code_b, code_da, code_dy) " & _
                    "values (@salmali, @code_estekhdam, @mah, @rooz, 7, 20, 1, 0, '', @code_a, @code_sh, @code_b, @code_da, @code_dy)", code)
                c.Parameters.AddWithValue("@mah", mah)
                c.Parameters.AddWithValue("@rooz", pc.GetDaysInMonth(sal, mah))
                c.ExecuteNonQuery()
            Next
        Next
    End Sub

    Private Sub dg_show()
        DataGridView1.Rows.Clear()
        If Val(TextBox4.Text) = 0 Then Exit Sub
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(Cmd("select mah, rooz, saat, dagige, tatilat from p_tagvim_datagrid where" & Scope & " order by mah", CInt(Val(TextBox4.Text))))
            da.Fill(dt)
        Catch ex As Exception
        End Try
        For mah As Integer = 1 To 12
            Dim rows() As DataRow = dt.Select("mah=" & mah)
            If rows.Length > 0 Then
                DataGridView1.Rows.Add(mah, rows(0)("rooz"), rows(0)("saat"), rows(0)("dagige"), rows(0)("tatilat"))
            Else
                DataGridView1.Rows.Add(mah, 0, 0, 0, "")
            End If
        Next
    End Sub

    Private Sub A_Frm_Tagvim_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        settagvim99()
        dg_show()
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "form_tagvim"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
            dg_show()
        ElseIf e.KeyCode = Keys.Enter Then
            dg_show()
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        Dim code As Integer = CInt(Val(TextBox4.Text))
        If code = 0 Or id_salmali = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        DataGridView1.EndEdit()
        Cmd("delete from p_tagvim_datagrid where" & Scope, code).ExecuteNonQuery()
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim c As SqlCommand = Cmd("insert into p_tagvim_datagrid (salmali, code_estekhdam, mah, rooz, saat, dagige, Sabt, flag, tatilat, code_a, code_sh, code_b, code_da, code_dy) " & _
                "values (@salmali, @code_estekhdam, @mah, @rooz, @saat, @dagige, 1, 0, @tatilat, @code_a, @code_sh, @code_b, @code_da, @code_dy)", code)
            c.Parameters.AddWithValue("@mah", CInt(Val(row.Cells(0).Value & "")))
            c.Parameters.AddWithValue("@rooz", Val(row.Cells(1).Value & ""))
            c.Parameters.AddWithValue("@saat", Val(row.Cells(2).Value & ""))
            c.Parameters.AddWithValue("@dagige", Val(row.Cells(3).Value & ""))
            c.Parameters.AddWithValue("@tatilat", Trim(row.Cells(4).Value & ""))
            c.ExecuteNonQuery()
        Next
        Pmsgbox.ShowMessage(1, "اطلاعات ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
