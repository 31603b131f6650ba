' Lists unposted vouchers (sanad1 rows with sabt_m false) for the current fiscal year and unit
' codes in DataGridView2, and offers lookup checks for account, linked-account, voucher and branch
' codes. Showing the form calls dg_show, which takes its date from whichever caller form is
' visible, and test_sand calls dg_show again to reload the list after a failed lookup. Every query
' is scoped by the shared id_salmali and code_a, code_sh, code_b, code_da and code_dy values.
' Option Compare Text makes the string comparisons here, such as the date match and the empty-date
' checks, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub dg_show()
        
        ' Shades every other row WhiteSmoke so long voucher lists are easier to scan.
        Dim TextStyle As New DataGridViewCellStyle()
        TextStyle.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = TextStyle
        Dim dt As New DataTable
        Try
        Catch ex As Exception

        End Try
        Dim i, k As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand

        Try
            ' Any failure to switch database is ignored, and the query still runs through the
            ' connection that ClsFunction.setcon returns.
            Fensaro.set_data.con.ChangeDatabase(Fensaro.set_data.databaseName)
        Catch ex As Exception

        End Try
        da.SelectCommand.Connection = ClsFunction.setcon()

        ' Each visible caller form overwrites tarikh_form, so when several are open the last match
        ' in this list wins. For example, with Form_Kh_Nagd and Form_Kh_Pardakht1 both visible,
        ' the date comes from Form_Kh_Pardakht1. If none is visible, tarikh_form keeps its earlier
        ' value.
        If Form_Kh_Mororetebarat.Visible Then tarikh_form = Trim(Form_Kh_Mororetebarat.TextboxX1.Text)
        If Form_Kh_Daryaft2.Visible Then tarikh_form = Trim(Form_Kh_Daryaft2.t2.Text)
        If Form_Kh_Darkhast1.Visible Then tarikh_form = Trim(Form_Kh_Darkhast1.t2.Text)
        If Form_Kh_Takhsis1.Visible Then tarikh_form = Trim(Form_Kh_Takhsis1.t2.Text)
        If Form_Kh_Nagd.Visible Then tarikh_form = Trim(Form_Kh_Nagd.t2.Text)
        If Form_Kh_Vosol1.Visible Then tarikh_form = Trim(Form_Kh_Vosol1.t2.Text)

        If Form_Kh_Odat.Visible Then tarikh_form = Trim(Form_Kh_Odat.t2.Text)
       
        If Form_Kh_moro_Daramad1.Visible Then tarikh_form = Trim(Form_Kh_moro_Daramad1.DateChek)
        If Form_sorataglam2.Visible Then tarikh_form = Trim(Form_sorataglam2.date_sanad)
        If Form_DaramadTax.Visible Then tarikh_form = Trim(Form_DaramadTax.TextBox2.Text)
        If Form_Kh_Pardakht1.Visible Then tarikh_form = Trim(Form_Kh_Pardakht1.t2.Text)
        If Form_Kh_PardakhtAmaliyat.Visible Then tarikh_form = Trim(Form_Kh_PardakhtAmaliyat.t2.Text)
        If Form_Kh_AsnadSarrsidShodeh1.Visible Then tarikh_form = Trim(Form_Kh_AsnadSarrsidShodeh1.TextBoxX2.Text)

        If Form_Kh_AsnadDarjaryanVosol1.Visible Then tarikh_form = Trim(Form_Kh_AsnadDarjaryanVosol1.TextBoxX2.Text)

        If Form_Kh_AsnadVosola.Visible Then tarikh_form = Trim(Form_Kh_AsnadVosola.TextBoxX2.Text)

        If Form_Kh_AsnadNekol.Visible Then tarikh_form = Trim(Form_Kh_AsnadNekol.TextBoxX2.Text)

        If Form_Budget_Mosavab1.Visible Then tarikh_form = Trim(Form_Budget_Mosavab1.t5.Text)

        If Form_soratvazyat.Visible Then tarikh_form = Trim(Form_soratvazyat.TextBox2.Text)

        ' If no date was found, it falls back to DateSanad and then to date_roze.
        If tarikh_form = "" Then tarikh_form = DateSanad

        If tarikh_form = "" Then tarikh_form = date_roze
        Dim dt_smt As New DataTable
        ' A row here means the samat record for this unit has SabtDateMSoratriz set to '1'. Only
        ' its presence is used, in the branch test below.
        dt_smt = objDbfunctions.FunQry(" select SabtDateMSoratriz from samat  where SabtDateMSoratriz='1' and  code_a='" & code_a & "'  " & _
                                       "and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' VB's And binds tighter than Or, so this reads as (Form_sorataglam2 visible and flag set)
        ' or (Form_Kh_moro_Daramad1 visible and company name matches). Either case lists unposted
        ' vouchers of every date.
        If Form_sorataglam2.Visible And dt_smt.Rows.Count > 0 Or _
        (Form_Kh_moro_Daramad1.Visible And Fensaro.set_data.name_shercat = "شهرداری nortafen") Then
            da.SelectCommand.CommandText = "SELECT code_s,date_s FROM  sanad1  where sabt_m='false'  and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

        Else
            da.SelectCommand.CommandText = "SELECT code_s,date_s FROM  sanad1  where sabt_m='false' and date_s =@date_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

        End If
        ' @date_s is added in both branches, but only the dated query refers to it.
        da.SelectCommand.Parameters.AddWithValue("@date_s", tarikh_form & "")
        da.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali) & "")
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
        da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
        da.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
        da.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
        da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad1")
        ' With AutoGenerateColumns off, the designer's columns stay, and the first two are bound
        ' by name to code_s and date_s.
        DataGridView2.AutoGenerateColumns = False
        ' The DataView sorts by code_s, so vouchers show in ascending number order whatever order
        ' the database returns.
        Dim dv As New DataView(ds.Tables("sanad1"))
        dv.Sort = "code_s"
        DataGridView2.DataSource = dv
        DataGridView2.Columns(0).DataPropertyName = "code_s"
        DataGridView2.Columns(1).DataPropertyName = "date_s"
        ds = Nothing
        Me.ActiveControl = DataGridView2
        i = -1
        ' Only when Form_Kh_Daryaft2 is open, the cursor moves to a voucher whose date equals
        ' tarikh_form. The loop does not stop at the first match, so if vouchers 12 and 15 share
        ' that date, row 15 ends up current.
        If Form_Kh_Daryaft2.Visible Then
            For k = 0 To DataGridView2.Rows.Count - 1
                If tarikh_form = Trim(DataGridView2.Rows(k).Cells(1).Value.ToString) Then
                    DataGridView2.CurrentCell = DataGridView2.Rows(k).Cells(0)
                    i = 1
                End If
            Next
        End If

        Me.Focus()
    End Sub

    Private Sub Form18_e_sanad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        dg_show()
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' Selects the whole current row whenever any of its cells is entered.
        DataGridView2.CurrentRow.Selected = True
    End Sub


    Private Function test_hasab(ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer, Optional ByVal name As String = "") As Boolean
        Dim OK As Boolean = True
        Dim dt As New DataTable
        ' ShartCodeHesab is inserted as-is directly before the salmali condition, so it supplies
        ' its own clause text.
        dt = objDbfunctions.FunQry("select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  ='" & id_salmali & "' and  code_g='" & code_g & "' and  code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and  code_t2='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Returns False and shows the error only when no account row matches and code_g is above
        ' zero. A code_g of 0 or less always passes.
        If dt.Rows.Count < 1 And code_g > 0 Then OK = False : Pmsgbox.ShowMessage(1, name & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return OK
    End Function

    Private Function test_hasab_vabaste(ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer, ByVal code_g_v As Integer, ByVal code_z_v As Integer, Optional ByVal name As String = "") As Boolean
        Dim OK As Boolean = True
        Dim dt As New DataTable
        ' Requires a link row with ertabat='1' that ties the account to group code_g_v and
        ' subgroup code_z_v.
        dt = objDbfunctions.FunQry("select code_g from ertabat_zirgroh_vabaste where  " _
                           & " salmali='" & id_salmali & "' and  code_g='" & code_g & "' and  code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and  code_t2='" & code_t2 & "' and  code_groh='" & code_g_v & "' and  code_zirgroh='" & code_z_v & "' and ertabat='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Passes without complaint when either code_g or code_g_v is 0 or less, even if no link
        ' row exists.
        If dt.Rows.Count < 1 And code_g > 0 And code_g_v > 0 Then OK = False : Pmsgbox.ShowMessage(1, name & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return OK
    End Function

    Private Function test_sand(ByVal code_s As Integer, Optional ByVal name As String = "") As Boolean

        Dim OK As Boolean = True
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select code_s from sanad1 where   salmali='" & id_salmali & "' and  code_s='" & code_s & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' There is no code guard here: any missing voucher number fails. The grid is then reloaded
        ' through dg_show so it shows the current vouchers.
        If dt.Rows.Count < 1 Then OK = False : Pmsgbox.ShowMessage(1, " سند شماره" & code_s & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : dg_show()
        Return OK
    End Function

    Private Function test_bank(ByVal code As Integer, Optional ByVal name As String = "") As Boolean


        Dim OK As Boolean = True
        Dim dt As New DataTable
        ' The shobe table stores the code_sh and code_b values under the column names code_sha and
        ' code_b1.
        dt = objDbfunctions.FunQry("select code from shobe where     code='" & code & "'  and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b1='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
        End If
        Return OK
    End Function

End Class
