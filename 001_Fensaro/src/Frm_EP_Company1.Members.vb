Partial Public Class Frm_EP_Company1

    ''' <summary>Lists the companies (shercat) in DataGridView1 in the designer's column order; cell 0 is the id.</summary>
    Private Sub db_show()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_Sys(" select id, name, noe_shakhs, noe_farei, sh_mali, sh_egtasadi, database_name, pishfarz from shercat order by id ", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        Dim names() As String = {"id", "name", "noe_shakhs", "noe_farei", "sh_mali", "sh_egtasadi", "database_name", "pishfarz"}
        For i As Integer = 0 To names.Length - 1
            DataGridView1.Columns(i).DataPropertyName = names(i)
        Next
        DataGridView1.DataSource = dt
    End Sub

    ''' <summary>
    ''' Checks the entry before saving: a name, and for a new company a database name that is
    ''' letters, digits and underscores and not yet used. Tells the user what is wrong.
    ''' </summary>
    Private Function sabt_eror() As Boolean
        Dim msg As String = ""
        If Trim(t1.Text) = "" Then
            msg = "لطفا نام شرکت را وارد نمایید"
            t1.Focus()
        ElseIf Trim(t2.Text) = "" OrElse Not System.Text.RegularExpressions.Regex.IsMatch(Trim(t2.Text), "^[A-Za-z_][A-Za-z0-9_]*$") Then
            msg = "لطفا نام پایگاه داده را با حروف لاتین وارد نمایید"
            t2.Focus()
        Else
            Dim dt As New DataTable
            dt = objDbfunctions.FunQry_Sys("select id from shercat where database_name='" & Trim(t2.Text).Replace("'", "''") & "' and id<>'" & Val(t0.Text) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                msg = "نام پایگاه داده تکراری است"
                t2.Focus()
            End If
        End If
        If msg = "" Then Return True
        Pmsgbox.ShowMessage(1, msg, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>The id for a new company: one above the largest (1 for the first).</summary>
    Private Function max_code() As Integer
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_Sys("select max(id) from shercat ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 OrElse IsDBNull(dt.Rows(0)(0)) Then Return 1
        Return CInt(Val(dt.Rows(0)(0).ToString)) + 1
    End Function

    ''' <summary>
    ''' The first data of a new company's database. The database is attached from the empty
    ''' template (data\DataEmpty), which already holds it, so nothing is left to add.
    ''' </summary>
    Private Sub insert_data()
    End Sub

    ''' <summary>Clears the entry for a new company.</summary>
    Private Sub reset()
        edit_mode = False
        t0.Clear() : t1.Clear() : t2.Clear() : t3.Clear() : t4.Clear() : t5.Clear() : t6.Clear() : t7.Clear() : t8.Clear()
        TOS.Clear() : TSharstan.Clear() : TShahr.Clear()
        NameLatin.Text = "" : ShenaseMaliyati.Text = "" : KilidKhososi.Text = "" : KilidOmomi.Text = ""
        PictureBox1.Image = Nothing
        CheckBox1.Checked = False
        set_sabt()
        t1.Focus()
    End Sub

    ''' <summary>
    ''' The machine of the SQL server, from the company connection's data source ("host\instance",
    ''' "host,port" or a bare host); this computer's name when the source names this machine
    ''' (127.0.0.1, localhost, "."), as the delete's backup path compares it with My.Computer.Name.
    ''' </summary>
    Private Function ServerHost() As String
        Dim host As String = set_data.con.DataSource.Split("\"c, ","c)(0).Trim
        If host = "." OrElse host = "127.0.0.1" OrElse host.ToLower = "localhost" OrElse host.ToLower = "(local)" Then Return My.Computer.Name
        Return host
    End Function
End Class
