' Settings form that checks and saves a date when it closes, and saves the c1 checkbox state to
' the shercat table. On close, the date typed in t3 is checked and written to the shercat row
' whose id matches id_shercat, and then dt_show is called. The c1 handlers encrypt the text "1" or
' "0" and store its UTF-8 bytes in the shared byte_arry. They send those bytes as a parameter over
' set_data.con_Sys, opening that connection first if it is closed. The toolbar button and the
' Escape key both call Me.Close, so both exits go through the date check.
Imports System.Data.SqlClient
Partial Public Class Frm_tanzimatFensaro1
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub Frm_tanzimat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while the tabdil result of t3 fails IsDate, so the form stays open
        ' until a valid date is entered.
        If IsDate(tabdil(Me.t3.Text)) = False Then
            e.Cancel = True
            pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.t3.Focus()
        Else
            ' Single quotes are doubled before the values go into the query text; the stored value
            ' is the trimmed t3 text, not the tabdil result.
            objDbfunctions.FunQry_Sys(" update shercat set date_system='" & t3.Text.Trim.Replace("'", "''") & "'   where id ='" & CStr(id_shercat).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
            dt_show()
        End If
    End Sub

    Private Sub Frm_Emza_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
    End Sub

#Region "تنظیمات منوها"
    Private Sub c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.Click
        If c1.Checked = True Then
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_daryaft"))
        Else
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_daryaft"))
        End If
        Dim _SqlCommand As New SqlCommand
        _SqlCommand.Connection = set_data.con_Sys
        ' A failed open is swallowed here; ExecuteNonQuery then throws, and the catch below
        ' handles it.
        If set_data.con_Sys.State = ConnectionState.Closed Then
            Try
                set_data.con_Sys.Open()
            Catch ex As Exception
            End Try

        End If
        _SqlCommand.CommandText = " update shercat set system_daryaft=@system_daryaft   "
        _SqlCommand.CommandType = CommandType.Text
        _SqlCommand.Parameters.AddWithValue("@system_daryaft", byte_arry)

        ' If the open or update fails, the checkbox goes back to its previous state and the
        ' error is shown.
        Try
            _SqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            c1.Checked = Not c1.Checked
            pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same update as the Click handler when a key is released, but a failure here is
    ''' ignored and the checkbox is not reverted.
    ''' </summary>
    Private Sub c1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyUp
        If c1.Checked = True Then
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_daryaft"))
        Else
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_daryaft"))
        End If
        Dim _SqlCommand As New SqlCommand
        _SqlCommand.Connection = set_data.con_Sys
        If set_data.con_Sys.State = ConnectionState.Closed Then
            Try
                set_data.con_Sys.Open()
            Catch ex As Exception
            End Try

        End If
        _SqlCommand.CommandText = " update shercat set system_daryaft=@system_daryaft   "
        _SqlCommand.CommandType = CommandType.Text
        _SqlCommand.Parameters.AddWithValue("@system_daryaft", byte_arry)

        Try
            _SqlCommand.ExecuteNonQuery()

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
