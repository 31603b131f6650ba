Imports System.Data.SqlClient
''' <summary>
''' Form_Tahavol: change of an asset's holder (تغییر و تحول اموال). The assets held by account t3
''' (ga/ka, picked with noe 5527) are listed; the checked ones pass to account t5 (gb/kb, noe 5528)
''' as rows of TahavolAmval under one Id. The latest TahavolAmval row of an asset names its holder
''' (view daftar_amvalAsli reads it the same way).
''' </summary>
Partial Public Class Form_Tahavol
    Public ga As String = ""
    Public ka As String = ""
    Public gb As String = ""
    Public kb As String = ""

    ''' <summary>Lists the assets the account ga/ka holds now: issued to it (havale_a2, noe 'b'),
    ''' opening balance of the units, or last passed to it here; sold assets are left out.</summary>
    Public Sub dbshow()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = _
            " SELECT h.sh_amval, h.code_k_k AS code_g_k, h.code_m_k, k.name2 AS name_k, h.code_k_m, h.code_m_m FROM havale_a2 AS h LEFT OUTER JOIN kala AS k ON h.salmali = k.salmali AND h.code_k_k = k.code1 AND h.code_m_k = k.code2 " & _
            "  WHERE h.noe = 'b' AND h.salmali = @salmali AND h.code_k_t = @ga AND h.code_m_t = @ka AND h.sh_amval NOT IN (SELECT sh_amval FROM forosh_amval) AND h.sh_amval NOT IN (SELECT sh_amval FROM TahavolAmval WHERE salmali = @salmali) " & _
            " UNION SELECT v.sh_amval, v.code_k_g, v.code_k_k, v.name_k, v.code_k_m, v.code_m_m FROM mojode_aval_dore_amval_vahedha AS v " & _
            "  WHERE v.salmali = @salmali AND v.code_k_t = @ga AND v.code_m_t = @ka AND v.sh_amval NOT IN (SELECT sh_amval FROM forosh_amval) AND v.sh_amval NOT IN (SELECT sh_amval FROM TahavolAmval WHERE salmali = @salmali) " & _
            " UNION SELECT t.sh_amval, t.gk, t.kk, k.name2, t.gm, t.km FROM TahavolAmval AS t LEFT OUTER JOIN kala AS k ON t.salmali = k.salmali AND t.gk = k.code1 AND t.kk = k.code2 " & _
            "  WHERE t.salmali = @salmali AND t.gb = @ga AND t.kb = @ka AND t.sh_amval NOT IN (SELECT sh_amval FROM forosh_amval) AND t.Id = (SELECT MAX(b.Id) FROM TahavolAmval AS b WHERE b.sh_amval = t.sh_amval AND b.salmali = @salmali) "
        da.SelectCommand.Parameters.AddWithValue("@salmali", Val(codesalmali))
        da.SelectCommand.Parameters.AddWithValue("@ga", Val(ga))
        da.SelectCommand.Parameters.AddWithValue("@ka", Val(ka))
        da.Fill(ds, "amval")
        Dim dv As New DataView(ds.Tables("amval"))
        dv.Sort = "sh_amval"
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dv
        ds = Nothing
    End Sub

    ''' <summary>Finds the asset-holder account (general 101) whose joined code1 and code2 is
    ''' code, as the pickers write it; returns its name, or "" when there is none.</summary>
    Private Function hasab(ByVal code As String, ByRef code1 As String, ByRef code2 As String) As String
        code1 = ""
        code2 = ""
        If Trim(code) = "" Then Return ""
        Dim adp As New SqlDataAdapter
        Dim dt As New DataTable
        adp.SelectCommand = New SqlCommand("SELECT code1, code2, name2 FROM hasab_moein WHERE salmali = @salmali AND code1 = 101", Form_voroda.con)
        adp.SelectCommand.Parameters.AddWithValue("@salmali", Val(codesalmali))
        adp.Fill(dt)
        For Each r As DataRow In dt.Rows
            If Trim(r(0).ToString) & Trim(r(1).ToString) = Trim(code) Then
                code1 = Trim(r(0).ToString)
                code2 = Trim(r(1).ToString)
                Return Trim(r(2).ToString)
            End If
        Next
        Return ""
    End Function

    ''' <summary>Next free Id of TahavolAmval.</summary>
    Private Function max_Id() As Integer
        Dim n As Object = objDbfunctions.FunQry("select isnull(max(Id),0) from TahavolAmval", ClsFunction.DataType.Int32)
        Return Val(n & "") + 1
    End Function

    Private Sub ne()
        t1.Text = max_Id()
        t2.Text = RTrim(Form_main.data1)
        t3.Clear()
        t5.Clear()
        ga = "" : ka = "" : gb = "" : kb = ""
        DataGridView1.DataSource = Nothing
        Me.ActiveControl = t3
    End Sub

    ''' <summary>Writes one TahavolAmval row per checked asset: from ga/ka to gb/kb on date t2.</summary>
    Private Sub sabt()
        If Val(ga) = 0 Or Val(gb) = 0 Or Trim(t4.Text) = "" Or Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "تحویل دهنده و تحویل گیرنده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(ga) = Val(gb) And Val(ka) = Val(kb) Then
            Pmsgbox.ShowMessage(1, "تحویل دهنده و تحویل گیرنده یکی است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If ClsFunction.test_bastan_salmali(Val(codesalmali)) = False Then Exit Sub
        DataGridView1.EndEdit()
        Dim id As Integer = max_Id()
        Dim n As Integer = 0
        Dim opened As Boolean = False
        If Form_voroda.con.State <> ConnectionState.Open Then Form_voroda.con.Open() : opened = True
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                If CBool(If(row.Cells(0).Value, False)) Then
                    Dim cmd As New SqlCommand("INSERT INTO TahavolAmval (Id, DateS, ga, ka, gb, kb, gk, kk, gm, km, tedad, salmali, sh_amval, sabt) VALUES (@Id, @DateS, @ga, @ka, @gb, @kb, @gk, @kk, @gm, @km, 1, @salmali, @sh_amval, 1)", Form_voroda.con)
                    cmd.Parameters.AddWithValue("@Id", id)
                    cmd.Parameters.AddWithValue("@DateS", Trim(t2.Text))
                    cmd.Parameters.AddWithValue("@ga", Val(ga))
                    cmd.Parameters.AddWithValue("@ka", Val(ka))
                    cmd.Parameters.AddWithValue("@gb", Val(gb))
                    cmd.Parameters.AddWithValue("@kb", Val(kb))
                    cmd.Parameters.AddWithValue("@gk", Val(row.Cells(2).Value & ""))
                    cmd.Parameters.AddWithValue("@kk", Val(row.Cells(3).Value & ""))
                    cmd.Parameters.AddWithValue("@gm", Val(row.Cells(5).Value & ""))
                    cmd.Parameters.AddWithValue("@km", Val(row.Cells(6).Value & ""))
                    cmd.Parameters.AddWithValue("@salmali", Val(codesalmali))
                    cmd.Parameters.AddWithValue("@sh_amval", Val(row.Cells(1).Value & ""))
                    cmd.ExecuteNonQuery()
                    n += 1
                End If
            Next
        Finally
            If opened Then Form_voroda.con.Close()
        End Try
        If n = 0 Then
            Pmsgbox.ShowMessage(1, "اموالی انتخاب نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "فرم شماره " & id & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        t1.Text = max_Id()
        dbshow()
    End Sub

    Private Sub Form_Tahavol_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ne()
    End Sub

    Private Sub Form_Tahavol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        t4.Text = hasab(t3.Text, ga, ka)
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        t6.Text = hasab(t5.Text, gb, kb)
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.noe = 5527
            Form_entakhab_hasab_a.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dbshow()
            Me.ActiveControl = t5
        End If
        If e.KeyCode = Keys.Up Then Me.ActiveControl = t2
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.noe = 5528
            Form_entakhab_hasab_a.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = DataGridView1
        If e.KeyCode = Keys.Up Then Me.ActiveControl = t3
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = t3
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sabt()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ne()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
