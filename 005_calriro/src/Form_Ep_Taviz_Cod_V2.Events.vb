Option Compare Text

Partial Public Class Form_Ep_Taviz_Cod_V2
    Inherits System.Windows.Forms.Form

    Private Sub Source_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged, t2.TextChanged, t3.TextChanged, t4.TextChanged
        ShowNames(New Control() {t1, t2, t3, t4}, New Control() {n1, n2, n3, n4}, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub Target_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged, t9.TextChanged, t10.TextChanged, t11.TextChanged, t12.TextChanged, t13.TextChanged, t14.TextChanged
        ShowNames(New Control() {t8, t9, t10, t11, t12}, New Control() {n8, n9, n10, n11, n12}, t13, n13, t14, n14)
    End Sub

    Private Sub Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t3.KeyDown, t4.KeyDown, t8.KeyDown, t9.KeyDown, t10.KeyDown, t11.KeyDown, t12.KeyDown, t13.KeyDown, t14.KeyDown
        MoveInOrder(New Control() {t1, t2, t3, t4, t8, t9, t10, t11, t12, t13, t14}, sender, e)
    End Sub

    ''' <summary>Chart levels as the code boxes hold them: group, ledger, sub-ledger, detail 1, detail 2.</summary>
    Private ReadOnly NameTable() As String = {"goroh_hasab", "kol_hasab", "moein_hasab", "tafsili_hasab", "tafsili_hasab2"}
    Private ReadOnly NameCode() As String = {"code_g", "code_k", "code_m", "code_t", "code_t2"}
    Private ReadOnly NameColumn() As String = {"name_g", "name_k", "name_m", "name_t", "name_t2"}

    ''' <summary>
    ''' Shows beside each code box the name of the account it names in the open year: the chart
    ''' levels under the codes above them, then the dependent group and its sub-group. A code that
    ''' names nothing leaves its name box empty, which erorr and the Leave handlers read as "not found".
    ''' </summary>
    Private Sub ShowNames(ByVal codes() As Control, ByVal names() As Control, ByVal gv As Control, ByVal ngv As Control, ByVal zv As Control, ByVal nzv As Control)
        Dim key(4) As Integer
        For i As Integer = 0 To codes.Length - 1
            key(i) = CInt(Val(codes(i).Text))
            Dim name As String = ""
            Dim ok As Boolean = True
            For j As Integer = 0 To i
                If key(j) <= 0 Then ok = False
            Next
            If ok Then
                Dim w As String = ""
                Dim v As New List(Of Object)
                For j As Integer = 0 To i
                    w &= NameCode(j) & "=@c" & j & " and "
                    v.AddRange(New Object() {"@c" & j, key(j)})
                Next
                Dim tb As DataTable = QryTable("select " & NameColumn(i) & " from " & NameTable(i) & " where " & w & OrgWhere, OrgValues(v.ToArray))
                If tb.Rows.Count > 0 Then name = tb.Rows(0)(0).ToString.Trim
            End If
            names(i).Text = name
        Next
        If gv Is Nothing Then Exit Sub
        Dim g As Integer = CInt(Val(gv.Text))
        Dim z As Integer = CInt(Val(zv.Text))
        Dim ng As String = "", nz As String = ""
        If g > 0 Then
            Dim tb As DataTable = QryTable("select name_m from groh_vabaste where code_m=@g and " & OrgWhere, OrgValues("@g", g))
            If tb.Rows.Count > 0 Then ng = tb.Rows(0)(0).ToString.Trim
            If z > 0 Then
                tb = QryTable("select name_m from zirgroh_vabaste where code_groh=@g and code_m=@z and isnull(code_m1,0)=0 and " & OrgWhere, OrgValues("@g", g, "@z", z))
                If tb.Rows.Count > 0 Then nz = tb.Rows(0)(0).ToString.Trim
            End If
        End If
        ngv.Text = ng
        nzv.Text = nz
    End Sub

    ''' <summary>Enter/Down moves to the next code box of the order, Up to the one before; past the last, the start button.</summary>
    Private Sub MoveInOrder(ByVal order() As Control, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim i As Integer = Array.IndexOf(order, sender)
        If i < 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If i < order.Length - 1 Then order(i + 1).Focus() Else ButtonX1.Focus()
        End If
        If e.KeyCode = Keys.Up And i > 0 Then order(i - 1).Focus()
    End Sub

    ''' <summary>Code boxes take digits and backspace only.</summary>
    Private Sub Code_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress, t2.KeyPress, t3.KeyPress, t4.KeyPress, t8.KeyPress, t9.KeyPress, t10.KeyPress, t11.KeyPress, t12.KeyPress, t13.KeyPress, t14.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub

End Class
