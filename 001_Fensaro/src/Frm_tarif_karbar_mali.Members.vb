Imports System.Data.SqlClient

Partial Public Class Frm_tarif_karbar_mali

    ''' <summary>The section enter1 put in the grid: the same number the grid edits read as b.</summary>
    Private Property badaramad() As Integer
        Get
            Return b
        End Get
        Set(ByVal value As Integer)
            b = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the user (TextBox1 code, TextBox2 name, TextBox3 password) and the accounting rights
    ''' held in the flags as the user's Vorod_mali row, in the column order the load reads: code,
    ''' name, ramze, a1 to a42, then the named flags.
    ''' </summary>
    Public Sub sabt()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Dim flags() As Boolean = {a1, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15, a16, a17, a18, a19, a20, a21, a22, a23, a24, a25, a26, a27, a28, a29, a30, a31, a32, a33, a34, a35, a36, a37, a38, a39, a40, a41, a42}
        Dim named() As String = {"taraz_hasab_v", "taraz_j", "daryaft", "nage", "vosol", "odat", "aval_sandog", "aval_bank", "aval_bargashti", "sarrasid", "asnad_daryafti", "gofl_shabake", "bank", "gozaresh_shora", "asnad_batafkik", "tavizcode", "copycode", "daramad", "morordaramad", "RizDaramad", "fish"}
        Dim namedValues() As Boolean = {taraz_hasab_v, taraz_j, daryaft, nage, vosol, odat, aval_sandog, aval_bank, aval_bargashti, sarrasid, asnad_daryafti, gofl_shabake, bank, gozaresh_shora, asnad_batafkik, tavizcode, copycode, daramad, morordaramad, RizDaramad, fish}
        Dim cols As New List(Of String) From {"code", "name", "ramze"}
        Dim cmd As New SqlCommand
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@name", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@ramze", Encryptor.EncryptText(Trim(TextBox3.Text), "alid"))
        For i As Integer = 0 To flags.Length - 1
            cols.Add("a" & (i + 1))
            cmd.Parameters.AddWithValue("@a" & (i + 1), flags(i))
        Next
        For i As Integer = 0 To named.Length - 1
            cols.Add(named(i))
            cmd.Parameters.AddWithValue("@" & named(i), namedValues(i))
        Next
        If set_data.con_Sys.State = ConnectionState.Closed Then set_data.con_Sys.Open()
        Dim tr As SqlTransaction = set_data.con_Sys.BeginTransaction
        Try
            Dim del As New SqlCommand("delete from Vorod_mali where code=@code", set_data.con_Sys, tr)
            del.Parameters.AddWithValue("@code", Val(TextBox1.Text))
            del.ExecuteNonQuery()
            cmd.Connection = set_data.con_Sys
            cmd.Transaction = tr
            cmd.CommandText = "insert into Vorod_mali (" & String.Join(", ", cols) & ") values (@" & String.Join(", @", cols) & ")"
            cmd.ExecuteNonQuery()
            tr.Commit()
        Catch ex As Exception
            tr.Rollback()
            Throw
        End Try
    End Sub

    ''' <summary>Removes the user's accounting rights (the Vorod_mali row of TextBox1's code).</summary>
    Public Sub del()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If set_data.con_Sys.State = ConnectionState.Closed Then set_data.con_Sys.Open()
        Dim cmd As New SqlCommand("delete from Vorod_mali where code=@code", set_data.con_Sys)
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>A new entry: clears the user boxes, which clears every right with them.</summary>
    Public Sub ne()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox1.Focus()
    End Sub
End Class
