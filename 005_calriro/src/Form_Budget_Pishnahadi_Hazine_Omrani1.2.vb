' Shows budget summary totals for one budget scope, made of the codes code_a, code_sh, code_b,
' code_da, code_dy and the year id_salmali. form_show resets the form's codes, reads or creates
' the scope's budje_date row and then calls set_jammablag. set_jammablag sums amounts from the
' revenue, current-expense and funding-source tables and writes them into text boxes. The noe_form
' mode chooses which set of columns is summed. Every query goes through budget_qry, which binds
' the shared scope fields as parameters. Option Compare Text makes the noe_form string tests
' case-insensitive.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to zero by form_show each time the form is prepared.
    ''' </summary>
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer
#Region "private sub/fun"

    Private Function budget_qry(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Dim sqlcom As New SqlClient.SqlCommand
        sqlcom.Connection = ClsFunction.setcon
        sqlcom.CommandText = sql
        sqlcom.CommandType = CommandType.Text
        ' A Nothing code is sent as an empty string, so the parameter always has a value and
        ' simply matches no real scope.
        sqlcom.Parameters.AddWithValue("@code_a", If(code_a, ""))
        sqlcom.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        sqlcom.Parameters.AddWithValue("@code_b", If(code_b, ""))
        sqlcom.Parameters.AddWithValue("@code_da", If(code_da, ""))
        sqlcom.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        ' Val turns the year id into a number and stops at the first non-numeric character: "7a"
        ' becomes 7, and text with no leading digits becomes 0.
        sqlcom.Parameters.AddWithValue("@salmali", Val(id_salmali))
        Dim da As New SqlClient.SqlDataAdapter(sqlcom)
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Refreshes the summary boxes. TextBoxX3 holds revenue, X7 current expense, X6 the share of
    ''' revenue assigned to current spending, and X10 and X4 the funding-source total. The boxes
    ''' derived from these are filled at the end.
    ''' </summary>
    Private Sub set_jammablag()
        ' These deletes are not limited to the current scope, so rows with code_g=0 are removed
        ' for every scope before anything is summed.
        objdbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objdbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objdbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)

        Dim dt As New DataTable
        If noe_form = "Budget_Pishnahadi" Then
            ' Only the proposal mode adds code_g>0 to its first three sums. Because code_g=0 rows
            ' were just deleted, this filter only drops rows whose code_g is negative or NULL.
            dt = budget_qry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            ' A SUM without GROUP BY always returns one row, even when nothing matches, and its
            ' value is then NULL. ToString gives "" and Val gives 0, so the box shows 0 rather
            ' than reaching the Else branch.
            If dt.Rows.Count > 0 Then
                Me.TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX3.Text = ""
            End If

            dt = budget_qry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_g>0 and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX7.Text = ""
            End If

            ' sahm_jari is applied as a percentage of each revenue row. For example, rows 1000 at
            ' 30 and 500 at 40 give (30000+20000)/100 = 500, rounded to whole units.
            dt = budget_qry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX6.Text = ""
            End If

            ' The same funding-source sum is written to both X10 and X4. This mode applies no
            ' code_g filter here.
            dt = budget_qry("select sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX10.Text = ""
                Me.TextBoxX4.Text = ""
            End If


        End If
#Region "budget_mosbavam"
        ''''' budget mosavab

        If noe_form = "Budget_Mosavab" Then
            ' The approved mode fills the same four slots from the approved columns (mab_boje_m,
            ' mab_mosavab, sahm_jari_m, ms_etabar_pishnahadi), with no code_g filter.
            dt = budget_qry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX3.Text = ""
            End If

            dt = budget_qry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX7.Text = ""
            End If

            ' Weighted the same way as the proposal share, using the approved percentage column
            ' sahm_jari_m.
            dt = budget_qry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX6.Text = ""
            End If


            dt = budget_qry("select sum(ms_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX10.Text = ""
                Me.TextBoxX4.Text = ""
            End If
        End If
#End Region
#Region "budget_motamem"
        ' The supplementary mode reads the *_motamem columns into the same boxes. The comparison
        ' is a full-string equality, so "Budget_Motamem_p" does not enter this branch.
        If noe_form = "Budget_Motamem" Then
            dt = budget_qry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX3.Text = ""
            End If

            dt = budget_qry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX7.Text = ""
            End If

            dt = budget_qry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX6.Text = ""
            End If

            dt = budget_qry("select sum(mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX10.Text = ""
                Me.TextBoxX4.Text = ""
            End If

        End If
#End Region

#Region "budget_motamem_p"
        ' The second supplementary mode reads the *_motamem_p columns into the same boxes. If
        ' noe_form matches none of the four modes, the boxes keep their previous text and the
        ' derivations below still run on it.
        If noe_form = "Budget_Motamem_p" Then
            dt = budget_qry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX3.Text = ""
            End If

            dt = budget_qry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX7.Text = ""
            End If

            dt = budget_qry("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX6.Text = ""
            End If

            dt = budget_qry("select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
            If dt.Rows.Count > 0 Then
                Me.TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX10.Text = ""
                Me.TextBoxX4.Text = ""
            End If

        End If
#End Region


        ' Commas are stripped before Val because Val stops at a comma, so "1,250" would read as 1.
        ' With X3=10000, X6=3000, X7=2500 and X10=4000, this gives X9=7000, X5=500 and X8=3000. X9
        ' must be set before X8 reads it.
        Me.TextBoxX9.Text = Val(Replace(Me.TextBoxX3.Text, ",", "")) - Val(Replace(Me.TextBoxX6.Text, ",", ""))
        Me.TextBoxX5.Text = Val(Replace(Me.TextBoxX6.Text, ",", "")) - Val(Replace(Me.TextBoxX7.Text, ",", ""))
        Me.TextBoxX8.Text = Val(Replace(Me.TextBoxX9.Text, ",", "")) - Val(Replace(Me.TextBoxX10.Text, ",", ""))

        '''''''''' jame manab taminat
        Me.TextBoxX1.Text = Val(Replace(Me.TextBoxX7.Text, ",", "")) + Val(Replace(Me.TextBoxX10.Text, ",", ""))

        ' Must follow the X1 line above. Continuing the example, X1 = 2500+4000 = 6500 and X2 =
        ' 10000-6500 = 3500.
        Me.TextBoxX2.Text = Val(Replace(Me.TextBoxX3.Text, ",", "")) - Val(Replace(Me.TextBoxX1.Text, ",", ""))

    End Sub
    ''' <summary>
    ''' Prepares the form for the current scope. It clears the codes and inputs, then loads the date
    ''' shown in t1. Totals are refreshed last, so they reflect the deletions made in set_jammablag.
    ''' </summary>
    Private Sub form_show()
        Dim dt As New DataTable
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        code_t2 = 0
        Me.t2.Text = " "

        Me.t2.Clear()

        Me.t3.Clear()

        Me.t2.Focus()

        ' date_form is spliced into the SQL text as a column name, because a parameter cannot name
        ' a column. Its value decides which date column is read.
        dt = budget_qry("select  " & date_form & " from budje_date where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali")
        If dt.Rows.Count > 0 Then
            Me.t1.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            ' When the scope has no budje_date row, one is inserted. Only date_motamem is filled,
            ' with date_roze, whatever column date_form names.
            Dim sqlcomdn2 As New SqlClient.SqlCommand
            sqlcomdn2.Connection = ClsFunction.setcon
            sqlcomdn2.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem)" & _
                                      "values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem)"
            sqlcomdn2.CommandType = CommandType.Text
            sqlcomdn2.Parameters.AddWithValue("@salmali", Val(id_salmali))
            sqlcomdn2.Parameters.AddWithValue("@code_a", code_a)
            sqlcomdn2.Parameters.AddWithValue("@code_sh", code_sh)
            sqlcomdn2.Parameters.AddWithValue("@code_b", code_b)
            sqlcomdn2.Parameters.AddWithValue("@code_da", code_da)
            sqlcomdn2.Parameters.AddWithValue("@code_dy", code_dy)
            sqlcomdn2.Parameters.AddWithValue("@date_motamem", date_roze)
            ' ExecuteNonQuery does not open the connection itself, unlike Fill in budget_qry, so
            ' the connection from ClsFunction.setcon must already be open here.
            sqlcomdn2.ExecuteNonQuery()
        End If

        ' Covers both a newly inserted row and a stored date that is NULL or blank, which Trim of
        ' ToString leaves as "".
        If Me.t1.Text = "" Then
            Me.t1.Text = date_roze
        End If

        ' t1 stays read-only, so the user can see the date but not edit it here.
        Me.t1.Enabled = False

        set_jammablag()
    End Sub
#End Region

    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

End Class
