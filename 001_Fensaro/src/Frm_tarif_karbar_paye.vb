Imports System.Data.SqlClient

''' <summary>
''' The user's entry in one module's own user table, kept in step with the user form (Frm_K_User
''' fills TextBox1 code, TextBox2 name, TextBox3 password and calls sabt/del): the modules sign
''' their users in against these rows. Each module's form names its table, password column,
''' database and how the password is stored.
''' </summary>
Public Class Frm_tarif_karbar_paye
    Inherits System.Windows.Forms.Form

    ' Public: the warehouse program's user list (mivirel's Form_karbara) fills code and name too.
    Public WithEvents TextBox1 As New TextBox
    Public WithEvents TextBox2 As New TextBox
    Friend WithEvents TextBox3 As New TextBox
    Friend WithEvents ButtonSave As New Button

    Protected Overridable ReadOnly Property TableName() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>The column of the user's name ("" when the table keeps none).</summary>
    Protected Overridable ReadOnly Property NameColumn() As String
        Get
            Return "name"
        End Get
    End Property

    Protected Overridable ReadOnly Property PasColumn() As String
        Get
            Return "ramze"
        End Get
    End Property

    ''' <summary>The password as the module compares it.</summary>
    Protected Overridable Function StoredPassword(ByVal pass As String) As String
        Return Encrypt.EncryptText(pass, "ENCRYPTION_KEY")
    End Function

    ''' <summary>The database holding the table (the system database unless a module says otherwise).</summary>
    Protected Overridable Function Connection() As SqlConnection
        Return set_data.con_Sys
    End Function

    Public Sub New()
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        KeyPreview = True
        ClientSize = New Size(360, 150)
        Dim y As Integer = 12
        For Each pair In New Object()() {New Object() {"کد کاربر", TextBox1}, New Object() {"نام کاربر", TextBox2}, New Object() {"رمز عبور", TextBox3}}
            Dim l As New Label With {.Text = CStr(pair(0)), .Location = New Point(250, y + 3), .Size = New Size(100, 20)}
            Dim c As TextBox = CType(pair(1), TextBox)
            c.Location = New Point(20, y)
            c.Size = New Size(220, 22)
            Controls.Add(l)
            Controls.Add(c)
            y += 30
        Next
        TextBox3.UseSystemPasswordChar = True
        ButtonSave.Text = "ثبت"
        ButtonSave.Location = New Point(20, y + 5)
        ButtonSave.Size = New Size(90, 28)
        Controls.Add(ButtonSave)
    End Sub

    Private Sub Open()
        If Connection.State = ConnectionState.Closed Then Connection.Open()
    End Sub

    ''' <summary>Writes the user's row (code, name, password); an earlier row of the code is replaced.</summary>
    Public Sub sabt()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Open()
        Dim tr As SqlTransaction = Connection.BeginTransaction
        Try
            Dim cmdDelete As New SqlCommand("delete from " & TableName & " where code=@code", Connection, tr)
            cmdDelete.Parameters.AddWithValue("@code", Val(TextBox1.Text))
            cmdDelete.ExecuteNonQuery()
            Dim cmdInsert As New SqlCommand("insert into " & TableName & " (code, " & If(NameColumn = "", "", NameColumn & ", ") & PasColumn & ") values (@code, " & If(NameColumn = "", "", "@name, ") & "@pas)", Connection, tr)
            cmdInsert.Parameters.AddWithValue("@code", Val(TextBox1.Text))
            If NameColumn <> "" Then cmdInsert.Parameters.AddWithValue("@name", Trim(TextBox2.Text))
            cmdInsert.Parameters.AddWithValue("@pas", StoredPassword(Trim(TextBox3.Text)))
            cmdInsert.ExecuteNonQuery()
            tr.Commit()
        Catch ex As Exception
            tr.Rollback()
            Throw
        End Try
    End Sub

    ''' <summary>Removes the user's row.</summary>
    Public Sub del()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Open()
        Dim cmd As New SqlCommand("delete from " & TableName & " where code=@code", Connection)
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSave.Click
        Try
            sabt()
            Pmsgbox.ShowMessage(1, "اطلاعات ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub Frm_tarif_karbar_paye_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
