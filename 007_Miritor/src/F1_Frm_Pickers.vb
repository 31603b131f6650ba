Imports System.Data.SqlClient

''' <summary>
''' The F1 pickers the forms open with frm_name naming the caller: a list of codes and names of the
''' current organisation, narrowed as one types; Enter or a double click hands the chosen code (and
''' name) to the caller's fields and closes.
''' </summary>
Public Class F1_Frm_Picker
    Inherits System.Windows.Forms.Form

    Public frm_name As String = ""
    Friend WithEvents TextBoxX1 As New TextBox
    Friend WithEvents DataGridView1 As New DataGridView
    Private rows As New DataTable

    Public Sub New()
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(480, 400)
        KeyPreview = True
        TextBoxX1.Dock = DockStyle.Top
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False
        Controls.Add(DataGridView1)
        Controls.Add(TextBoxX1)
    End Sub

    ''' <summary>The list: a select whose first two columns are the code and the name, on the current organisation.</summary>
    Protected Overridable Function Query() As String
        Return ""
    End Function

    ''' <summary>Values of the caller that the list's query names besides the organisation.</summary>
    Protected Overridable Sub AddValues(ByVal cmd As SqlCommand)
    End Sub

    ''' <summary>Hands the chosen row to the caller.</summary>
    Protected Overridable Sub Choose(ByVal code As String, ByVal name As String)
    End Sub

    Private Sub F1_Frm_Picker_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim sql As String = Query()
        If sql = "" Then Exit Sub
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        AddValues(cmd)
        ' A default instance is shown again after it closed: the list is read afresh, not added to.
        rows = New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(rows)
        Catch ex As Exception
        End Try
        DataGridView1.DataSource = rows
        If rows.Columns.Count >= 2 Then
            DataGridView1.Columns(0).HeaderText = "کد"
            DataGridView1.Columns(1).HeaderText = "نام"
        End If
        TextBoxX1.Focus()
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX1.TextChanged
        If rows.Columns.Count < 2 Then Exit Sub
        Dim s As String = TextBoxX1.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]")
        rows.DefaultView.RowFilter = If(s = "", "", "Convert([" & rows.Columns(1).ColumnName & "], 'System.String') like '%" & s & "%' or Convert([" & rows.Columns(0).ColumnName & "], 'System.String') like '%" & s & "%'")
    End Sub

    Private Sub Pick()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Choose(Trim(DataGridView1.CurrentRow.Cells(0).Value & ""), Trim(DataGridView1.CurrentRow.Cells(1).Value & ""))
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Pick()
    End Sub

    Private Sub F1_Frm_Picker_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                Pick()
            Case Keys.Escape
                Close()
            Case Keys.Down
                If TextBoxX1.Focused Then DataGridView1.Focus()
        End Select
    End Sub

    Protected Const Org As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
End Class

''' <summary>Tax categories, education degrees and fields, jobs and places of service.</summary>
Public Class F1_Frm_List0
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Select Case frm_name
            Case "form_ep_maliat_raste"
                Text = "رسته" : Return "select code_raste, name_raste from p_raste where" & Org & "order by name_raste"
            Case "form_ep_tahsilat_madrak"
                Text = "مدرک تحصیلی" : Return "select code_madrak, name_madrak from p_madrak where" & Org & "order by name_madrak"
            Case "form_ep_tahsilat_reshte"
                Text = "رشته تحصیلی" : Return "select code_reshte, name_reshte from p_reshte where" & Org & "order by name_reshte"
            Case "form_ep_famil_shogl", "Frm_Ev_Ahkam_Moshakhasat_shogl"
                Text = "شغل" : Return "select code_shogl, name_shogl from p_shogl where" & Org & "order by name_shogl"
            Case "Frm_Ev_Ahkam_Moshakhasat_mahalkhadmat"
                Text = "محل خدمت" : Return "select code_mahal, name_mahal from p_mahal where" & Org & "order by name_mahal"
        End Select
        Return ""
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        Select Case frm_name
            Case "form_ep_maliat_raste"
                C_Frm_Ep_Maliat.code_raste = CInt(Val(code))
                C_Frm_Ep_Maliat.TextBoxX19.Text = name
            Case "form_ep_tahsilat_madrak"
                C_Frm_Ep_tahsilat.code_madrak = CInt(Val(code))
                C_Frm_Ep_tahsilat.TextBox4.Text = name
            Case "form_ep_tahsilat_reshte"
                C_Frm_Ep_tahsilat.code_reshte = CInt(Val(code))
                C_Frm_Ep_tahsilat.TextBox5.Text = name
            Case "form_ep_famil_shogl"
                C_Frm_Ep_famil.code_shogl = code
                C_Frm_Ep_famil.TextBox9.Text = name
            Case "Frm_Ev_Ahkam_Moshakhasat_shogl"
                F_Frm_Ev_Ahkam_Moshakhasat.tt3.Text = name
            Case "Frm_Ev_Ahkam_Moshakhasat_mahalkhadmat"
                F_Frm_Ev_Ahkam_Moshakhasat.t11.Text = name
        End Select
    End Sub
End Class

''' <summary>Tax groups (p_gorohe_maliati).</summary>
Public Class F1_Frm_goroh_maliati
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "گروه مالیاتی"
        Return "select code_gorohe_maliati, name_gorohe_maliati from p_gorohe_maliati where" & Org & "order by code_gorohe_maliati"
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        Select Case frm_name
            Case "Form_Etelaate_maliat"
                A_Frm_Etelaate_Maliat.TextBoxX21.Text = code
            Case "B_Frm_Estekhtam"
                B_Frm_Estekhtam.t5.Text = code
        End Select
    End Sub
End Class

''' <summary>Countries (p_keshvar).</summary>
Public Class F1_Frm_keshva1
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "کشور"
        Return "select code_keshvar, name_keshvar from p_keshvar where" & Org & "order by name_keshvar"
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        Select Case frm_name
            Case "form_shahr"
                A_Frm_Shahr.TextboxX_fensaroAll10.Text = code
            Case "form_ep_sayer"
                C_Frm_Ep_Sayer1.code_keshvar = CInt(Val(code))
                C_Frm_Ep_Sayer1.TextBoxX1.Text = name
        End Select
    End Sub
End Class

''' <summary>The organisation's staff (p_etlate_persnel): code and full name.</summary>
Public Class F1_Frm_Av_persnel_motabar_mahane
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "پرسنل"
        Return "select code_p, name_p + ' ' + family_p as name_k from p_etlate_persnel where" & Org & "order by family_p"
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        Select Case frm_name
            Case "G_Frm_M_gozaresh_Hogog1"
                G_Frm_M_gozaresh_Hogog1.t2.Text = code
            Case "G_Frm_M_gozaresh_Hogog2"
                G_Frm_M_gozaresh_Hogog2.t2.Text = code
        End Select
    End Sub
End Class

''' <summary>Staff for the monthly individual input (its own and the correction window).</summary>
Public Class F1_Frm_Av_persnel_motabar_mahane1
    Inherits F1_Frm_Av_persnel_motabar_mahane

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        Select Case frm_name
            Case "F_Frm_Ev_Etelaate_Mahane_Fardi"
                F_Frm_Ev_Etelaate_Mahane_Fardi2.t6.Text = code
            Case "F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi"
                F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi.t6.Text = code
        End Select
    End Sub
End Class

''' <summary>Staff for loans and leave permits.</summary>
Public Class F1_Frm_Av_persnel_motabar_vam
    Inherits F1_Frm_Av_persnel_motabar_mahane

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        Select Case frm_name
            Case "vam"
                D_Frm_Av_Vam_Fardi.t4.Tag = code
                D_Frm_Av_Vam_Fardi.t4.Text = name
            Case "morakhasi"
                D_Frm_Av_Morakhasi_Mojavez.TextBox6.Text = code
        End Select
    End Sub
End Class
