' Lists the cheques stored in moror_dasta_chek through the show_moror_dasta_chek view, which
' outer-joins them to sanad2 and zirgroh_vabaste. The user can set selected cheques to status 2 or
' back to 0, print them, or export the grid. Load and reset both redefine that view with ALTER
' VIEW. Shown runs reset with loadaval held True, so the change handlers of TextBox5 and ch1 do
' not reload part-way through. data_show builds the query from the public account codes and the
' text boxes, keeps its extra conditions in shart_filter, and binds the grid by column index. The
' status handlers then read their keys from those same columns and reuse shart_filter, so
' data_show must run before them.
Option Compare Text
Imports System.Data.SqlClient
Imports Fensaro.ClsFunction
Public Class Form_Morore_Daste_Cheka
    ''' <summary>
    ''' Account codes of the current selection. They are public, so other forms can read or set
    ''' them. data_show filters by them only when TextBox2 or TextBox4 has text. The F1 handler of
    ''' TextBox3 copies them to entakhab_dasta_chek. A code_g of 0 makes reset clear the form
    ''' instead of loading it.
    ''' </summary>
    Public code_g, code_k, code_m, code_t, code_t2 As Integer
    ''' <summary>
    ''' Held True only while Shown runs reset. Clearing TextBox5 or unchecking ch1 raises their
    ''' change events, and this flag stops those handlers from calling data_show. The grid is then
    ''' loaded once, at the end of reset.
    ''' </summary>
    Public loadaval As Boolean
    ''' <summary>
    ''' WHERE fragment built by data_show. Each part starts with " and ", so it can follow any
    ''' condition. It stays Nothing until data_show runs for the first time.
    ''' </summary>
    Dim shart_filter As String
    ''' <summary>
    ''' Clears the amount, date, status and receiver fields of every cheque row in the current unit
    ''' (code_a through code_dy) when the row's status is not 2 and no sanad2 line matches it. A
    ''' match needs chek = '1' and the same account codes, with shomare equal to sh_chek and mab_bas
    ''' equal to mablag. Rows with status 2 keep their values.
    ''' </summary>
    Private Sub SetChek()
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where vazeat<>'2'" & _
                              " and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                              " and not EXISTS (select '1' from sanad2 where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                                  " and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=mab_bas  and chek='1'  )  " _
                              , DataType.DataTable)
    End Sub
    Private Function ChekKeyFilter() As String
        ' The shared field shart_filter is appended here, so the key used to read or update a cheque also
        ' repeats the search conditions from the last data_show call (cheque-number LIKE and the
        ' due-date test). data_show must have run first. A row that no longer meets those
        ' conditions is neither read nor updated. The parameter names must match the ones
        ' AddChekKeys adds.
        Return " code_gb=@code_gb and code_kb=@code_kb and code_mb=@code_mb and code_tb=@code_tb and code_t2b=@code_t2b and code_d=@code_d" & shart_filter & " and sh_chek=@sh_chek  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
    End Function

    ''' <summary>
    ''' Trims the value when it is a String and returns anything else (numbers, DBNull) unchanged,
    ''' so each SQL parameter keeps the column's own type. For example, a cell holding "A12  " gives
    ''' "A12", and a numeric code stays numeric.
    ''' </summary>
    Private Function CellValue(ByVal row As DataGridViewRow, ByVal index As Integer) As Object
        Dim v As Object = row.Cells(index).Value
        If TypeOf v Is String Then
            Return Trim(CStr(v))
        End If
        Return v
    End Function

    Private Sub AddChekKeys(ByVal cmd As SqlCommand, ByVal row As DataGridViewRow)
        cmd.Parameters.AddWithValue("@code_gb", CellValue(row, 14))
        cmd.Parameters.AddWithValue("@code_kb", CellValue(row, 15))
        cmd.Parameters.AddWithValue("@code_mb", CellValue(row, 16))
        cmd.Parameters.AddWithValue("@code_tb", CellValue(row, 17))
        cmd.Parameters.AddWithValue("@code_t2b", CellValue(row, 18))
        cmd.Parameters.AddWithValue("@code_d", CellValue(row, 19))
        cmd.Parameters.AddWithValue("@sh_chek", CellValue(row, 3))
        ' Concatenating "" turns a Nothing unit code into an empty string, so the parameter always
        ' carries a value.
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub

    ''' <summary>
    ''' Redefines the view, then runs two status clean-ups across all units, then either clears the
    ''' form or reloads the grid. The order matters because the reload reads the view after the
    ''' clean-ups have changed the rows.
    ''' </summary>
    Private Sub reset()
        ' Unlike the Load version, this definition adds mablagd, date_chd, babatd,
        ' daryaftkonandehh and vazeatd. Shown runs after Load, so this is the definition in place
        ' while the form is open. moror_dasta_chek is the preserved side of both outer joins, so
        ' every cheque appears. A cheque with no matching sanad2 line (mab_bas > 0, chek = 1) gets
        ' NULL code_s and vagh.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[show_moror_dasta_chek]" & _
" AS" & _
" SELECT        moror_dasta_chek.salmali, moror_dasta_chek.code_hb, moror_dasta_chek.name_hb, moror_dasta_chek.code_gb, moror_dasta_chek.code_kb, moror_dasta_chek.code_mb, " & _
"                        moror_dasta_chek.code_tb, moror_dasta_chek.code_d, moror_dasta_chek.name_d, moror_dasta_chek.mablag, moror_dasta_chek.date_ch, moror_dasta_chek.vazeat, moror_dasta_chek.code_dar, " & _
"                      moror_dasta_chek.name_dar, moror_dasta_chek.code_g_dar, moror_dasta_chek.code_k_dar, moror_dasta_chek.code_m_dar, moror_dasta_chek.code_t_dar, moror_dasta_chek.sh_chek, " & _
"                      moror_dasta_chek.r, sanad2.code_s, moror_dasta_chek.code_a, moror_dasta_chek.code_sh, moror_dasta_chek.code_b, moror_dasta_chek.code_da, moror_dasta_chek.code_dy, " & _
"                     moror_dasta_chek.code_t2b, RTRIM(CAST(zirgroh_vabaste.code_groh AS nvarchar(10))) + RTRIM(CAST(zirgroh_vabaste.code_m AS nvarchar(10))) AS code_v, zirgroh_vabaste.name_m AS name_v, " & _
"                 sanad2.vagh, moror_dasta_chek.mablagd, moror_dasta_chek.date_chd, moror_dasta_chek.babatd, moror_dasta_chek.daryaftkonandehh, moror_dasta_chek.vazeatd FROM            zirgroh_vabaste RIGHT OUTER JOIN" & _
"                         sanad2 ON zirgroh_vabaste.code_m3 = sanad2.code_m3d AND zirgroh_vabaste.code_m2 = sanad2.code_m2d AND zirgroh_vabaste.code_m1 = sanad2.code_m1d AND" & _
"                       zirgroh_vabaste.code_m = sanad2.code_zirgoroh_d AND zirgroh_vabaste.code_groh = sanad2.code_goroh_d AND zirgroh_vabaste.code_dy = sanad2.code_dy AND " & _
"                        zirgroh_vabaste.code_da = sanad2.code_da AND zirgroh_vabaste.code_b = sanad2.code_b AND zirgroh_vabaste.code_sh = sanad2.code_sh AND" & _
"                     zirgroh_vabaste.code_a = sanad2.code_a AND zirgroh_vabaste.salmali = sanad2.salmali RIGHT OUTER JOIN" & _
"                      moror_dasta_chek ON sanad2.code_t2 = moror_dasta_chek.code_t2b AND sanad2.code_dy = moror_dasta_chek.code_dy AND sanad2.code_da = moror_dasta_chek.code_da AND " & _
"                       sanad2.code_b = moror_dasta_chek.code_b AND sanad2.code_sh = moror_dasta_chek.code_sh AND sanad2.code_a = moror_dasta_chek.code_a AND " & _
"                      sanad2.salmali = moror_dasta_chek.salmali AND sanad2.code_g = moror_dasta_chek.code_gb AND sanad2.code_k = moror_dasta_chek.code_kb AND " & _
"                       sanad2.code_m = moror_dasta_chek.code_mb AND sanad2.code_t = moror_dasta_chek.code_tb AND sanad2.shomare = moror_dasta_chek.sh_chek AND sanad2.mab_bas > 0 AND " & _
"                    sanad2.chek = 1", DataType.DataTable)
        ' Applies to all units, not only the current one. A row with status other than 2 or 3 is
        ' blanked when no sanad2 cheque line has the same unit, account codes, number (shomare)
        ' and amount (mab_bas). For example, a status 1 row whose sanad2 line no longer matches
        ' ends up as status 0 with amount 0.
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where  vazeat<>'3'  " & _
                              " and vazeat<>'2'  " & _
                               " and not EXISTS (select '1' from sanad2 where   code_a=moror_dasta_chek.code_a  and code_sh=moror_dasta_chek.code_sh and code_b=moror_dasta_chek.code_b and code_da=moror_dasta_chek.code_da and code_dy=moror_dasta_chek.code_dy " & _
                                  " and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=mab_bas  and chek='1'  )  " _
                              , DataType.DataTable)
        ' Status 3 rows are checked against pardakht2 instead, using its *_h_a account codes,
        ' sh_chek and mablag_chek. A row with no matching payment line is set back to status 0.
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where  vazeat='3'  " & _
                              "    and not EXISTS (select '1' from pardakht2 where   code_a=moror_dasta_chek.code_a  and code_sh=moror_dasta_chek.code_sh and code_b=moror_dasta_chek.code_b and code_da=moror_dasta_chek.code_da and code_dy=moror_dasta_chek.code_dy " & _
                                  " and moror_dasta_chek.code_gb=code_g_h_a  and moror_dasta_chek.code_kb=code_k_h_a and moror_dasta_chek.code_mb=code_m_h_a  and moror_dasta_chek.code_tb=code_t_h_a and moror_dasta_chek.code_t2b=code_t2_h_a  and moror_dasta_chek.sh_chek =sh_chek and moror_dasta_chek.mablag=mablag_chek   )  " _
                              , DataType.DataTable)
        ' And binds tighter than Or, so this reads as (neither form visible) Or code_g = 0. The
        ' form is cleared when neither form is visible, or when no account is set.
        If Form_sanad_ha1a.Visible = False And Form_Kh_Pardakht1.Visible = False Or code_g = 0 Then
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox1.Focus()
            DataGridView1.DataSource = Nothing
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            ch1.Checked = False
        Else

            ' At least one of the two forms is visible and an account is set. The account boxes
            ' are kept, the cheque-number search is cleared, and the grid is reloaded.
            If code_g > 0 Then
                TextBox5.Clear()
                TextBox1.Focus()
                ' Matches TextBox3_TextChanged: column 2 (name_d) is shown only while TextBox3 is
                ' empty.
                If TextBox3.Text.Trim = "" Then
                    DataGridView1.Columns(2).Visible = True
                Else
                    DataGridView1.Columns(2).Visible = False
                End If
                ' Unchecking ch1 raises CheckedChanged, but loadaval suppresses that reload during
                ' Shown. The data_show call below therefore does the only load.
                ch1.Checked = False
                data_show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defines the view without the mablagd…vazeatd columns that reset's version includes. Shown
    ''' then replaces it through reset.
    ''' </summary>
    Private Sub Form_Morore_Daste_Cheka_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This local s is not the filter field shart_filter, so the field is left untouched here.
        Dim s As String = ""
        s &= " ALTER VIEW [dbo].[show_moror_dasta_chek]"
        s &= " AS"
        s &= " SELECT        dbo.moror_dasta_chek.salmali, dbo.moror_dasta_chek.code_hb, dbo.moror_dasta_chek.name_hb, dbo.moror_dasta_chek.code_gb, dbo.moror_dasta_chek.code_kb, dbo.moror_dasta_chek.code_mb, "
        s &= "                       dbo.moror_dasta_chek.code_tb, dbo.moror_dasta_chek.code_d, dbo.moror_dasta_chek.name_d, dbo.moror_dasta_chek.mablag, dbo.moror_dasta_chek.date_ch, dbo.moror_dasta_chek.vazeat, dbo.moror_dasta_chek.code_dar, "
        s &= "                     dbo.moror_dasta_chek.name_dar, dbo.moror_dasta_chek.code_g_dar, dbo.moror_dasta_chek.code_k_dar, dbo.moror_dasta_chek.code_m_dar, dbo.moror_dasta_chek.code_t_dar, dbo.moror_dasta_chek.sh_chek, "
        s &= "                     dbo.moror_dasta_chek.r, dbo.sanad2.code_s, dbo.moror_dasta_chek.code_a, dbo.moror_dasta_chek.code_sh, dbo.moror_dasta_chek.code_b, dbo.moror_dasta_chek.code_da, dbo.moror_dasta_chek.code_dy, "
        s &= "                    dbo.moror_dasta_chek.code_t2b, RTRIM(CAST(dbo.zirgroh_vabaste.code_groh AS nvarchar(10))) + RTRIM(CAST(dbo.zirgroh_vabaste.code_m AS nvarchar(10))) AS code_v, dbo.zirgroh_vabaste.name_m AS name_v, "
        s &= "                dbo.sanad2.vagh"
        s &= " FROM            dbo.zirgroh_vabaste RIGHT OUTER JOIN"
        s &= "                     dbo.sanad2 ON dbo.zirgroh_vabaste.code_m3 = dbo.sanad2.code_m3d AND dbo.zirgroh_vabaste.code_m2 = dbo.sanad2.code_m2d AND dbo.zirgroh_vabaste.code_m1 = dbo.sanad2.code_m1d AND "
        s &= "                    dbo.zirgroh_vabaste.code_m = dbo.sanad2.code_zirgoroh_d AND dbo.zirgroh_vabaste.code_groh = dbo.sanad2.code_goroh_d AND dbo.zirgroh_vabaste.code_dy = dbo.sanad2.code_dy AND "
        s &= "                 dbo.zirgroh_vabaste.code_da = dbo.sanad2.code_da AND dbo.zirgroh_vabaste.code_b = dbo.sanad2.code_b AND dbo.zirgroh_vabaste.code_sh = dbo.sanad2.code_sh AND "
        s &= "                dbo.zirgroh_vabaste.code_a = dbo.sanad2.code_a AND dbo.zirgroh_vabaste.salmali = dbo.sanad2.salmali RIGHT OUTER JOIN"
        s &= "                dbo.moror_dasta_chek ON dbo.sanad2.code_t2 = dbo.moror_dasta_chek.code_t2b AND dbo.sanad2.code_dy = dbo.moror_dasta_chek.code_dy AND dbo.sanad2.code_da = dbo.moror_dasta_chek.code_da AND "
        s &= "                dbo.sanad2.code_b = dbo.moror_dasta_chek.code_b AND dbo.sanad2.code_sh = dbo.moror_dasta_chek.code_sh AND dbo.sanad2.code_a = dbo.moror_dasta_chek.code_a AND "
        s &= "                dbo.sanad2.salmali = dbo.moror_dasta_chek.salmali AND dbo.sanad2.code_g = dbo.moror_dasta_chek.code_gb AND dbo.sanad2.code_k = dbo.moror_dasta_chek.code_kb AND "
        s &= "                 dbo.sanad2.code_m = dbo.moror_dasta_chek.code_mb AND dbo.sanad2.code_t = dbo.moror_dasta_chek.code_tb AND dbo.sanad2.shomare = dbo.moror_dasta_chek.sh_chek AND dbo.sanad2.mab_bas > 0 AND "
        s &= "              dbo.sanad2.chek = 1 "
        objDbfunctions.FunQry(s, DataType.DataTable)
    End Sub

    Private Sub Form_Morore_Daste_Chek_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' loadaval goes back to False afterwards, so later edits to TextBox5 or ch1 reload the
        ' grid again.
        loadaval = True
        reset()
        loadaval = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves to TextBox3 and F1 opens the main-account picker as a dialog. TextBox1_KeyDown_1
    ''' also handles TextBox1.KeyDown, so it runs on the same key press.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox3.Focus()

        End If
        If e.KeyCode = Keys.F1 Then

            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.KeyCode = Keys.Enter Then
                ' Enter moves into the first cell of the grid. With no rows, Rows(0) throws and
                ' the empty Catch leaves focus on the grid with no current cell.
                Try
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                Catch ex As Exception

                End Try

            End If
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        ' F1 opens the cheque-book picker only when TextBox2 has text, after handing it the
        ' current account codes.
        If e.KeyCode = Keys.F1 Then
            If Trim(TextBox2.Text) <> "" Then
                entakhab_dasta_chek.code_g = code_g
                entakhab_dasta_chek.code_k = code_k
                entakhab_dasta_chek.code_m = code_m
                entakhab_dasta_chek.code_t = code_t
                entakhab_dasta_chek.code_t2 = code_t2
                entakhab_dasta_chek.ShowDialog()

            End If

        End If

    End Sub
    ''' <summary>
    ''' Enter moves into the first cell of the grid (an empty grid throws, and the error is
    ''' swallowed), and Up returns to TextBox3.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try

        End If
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any change to the main account clears the dependent boxes and unbinds the grid. Clearing
    ''' TextBox4 also unbinds it through TextBox4_TextChanged. If TextBox5 had text, clearing it
    ''' runs data_show, but the next line unbinds the grid again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        DataGridView1.DataSource = Nothing
        ' Column 1 (name_hb) is shown only when no main account is entered.
        If TextBox1.Text.Trim = "" Then
            DataGridView1.Columns(1).Visible = True
        Else
            DataGridView1.Columns(1).Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Builds one of three queries on the view and binds the result through a DataView. It then
    ''' writes a status label into column 6 and colours each row by status and due date.
    ''' shart_filter is rebuilt on every call, so it always matches the grid that is shown.
    ''' </summary>
    Sub data_show()
        DataGridView1.DataSource = Nothing
        Dim DS1 As New DataSet
        Dim ad As New SqlDataAdapter
        ad.SelectCommand = New SqlCommand
        ad.SelectCommand.Connection = setcon()
        ' shart_filter is a field, not a local, because ChekKeyFilter reuses the fragment built here for the
        ' void and restore updates.
        shart_filter = ""
        If Trim(TextBox5.Text) <> "" Then

            ' Substring match on the cheque number. Single quotes are doubled, and
            ' TextBox5_KeyPress already limits typing to digits and backspace.
            shart_filter &= " and sh_chek like '%" & Trim(TextBox5.Text).Replace("'", "''") & "%'"

        End If

        If ch1.Checked = True Then
            ' date_roze is compared as text, so '>' means "later" only when both dates share one
            ' zero-padded format. Rows cleared to date_ch = '' never pass this test.
            shart_filter &= " and date_ch >'" & date_roze & "' "
        End If

        ' The three branches depend on the text boxes. With text in TextBox4, the query uses the
        ' account plus code_d = Val(TextBox3). With only TextBox2, it uses the account alone.
        ' Otherwise every cheque of the year and unit is listed. Val turns "" or non-numeric text
        ' into 0, so TextBox3 = "12" searches code_d = 12, and "" searches code_d = 0.
        If TextBox4.Text.Trim <> "" Then
            ad.SelectCommand.CommandText = "SELECT *FROM show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' and code_gb=" & code_g & "and code_kb=" & code_k & " and code_mb=" & code_m & " and code_tb=" & code_t & " and code_t2b=" & code_t2 & " and code_d=" & Val(TextBox3.Text) & shart_filter & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by sh_chek "
        Else
            If TextBox2.Text.Trim <> "" Then
                ad.SelectCommand.CommandText = "SELECT *FROM show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' and code_gb=" & code_g & "and code_kb=" & code_k & " and code_mb=" & code_m & " and code_tb=" & code_t & " and code_t2b=" & code_t2 & shart_filter & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by code_d ,sh_chek "

            Else

                ad.SelectCommand.CommandText = "SELECT *FROM show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' " & shart_filter & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by code_gb,code_kb,code_mb,code_tb,code_t2b,code_d, sh_chek  "

            End If

        End If


        ' Every column is locked except column 0 (the selection checkbox) and key columns 14–18.
        ' Column 19 (code_d) is locked as well.
        DataGridView1.ReadOnly = False
        DataGridView1.Columns(1).ReadOnly = True
        DataGridView1.Columns(2).ReadOnly = True
        DataGridView1.Columns(3).ReadOnly = True
        DataGridView1.Columns(4).ReadOnly = True
        DataGridView1.Columns(5).ReadOnly = True
        DataGridView1.Columns(6).ReadOnly = True
        DataGridView1.Columns(7).ReadOnly = True
        DataGridView1.Columns(8).ReadOnly = True
        DataGridView1.Columns(9).ReadOnly = True
        DataGridView1.Columns(10).ReadOnly = True
        DataGridView1.Columns(11).ReadOnly = True
        DataGridView1.Columns(12).ReadOnly = True
        DataGridView1.Columns(13).ReadOnly = True
        DataGridView1.Columns(19).ReadOnly = True
        ad.SelectCommand.CommandType = CommandType.Text
        ad.Fill(DS1, "anbar")
        Dim myDataView As DataView

        DataGridView1.AutoGenerateColumns = False

        myDataView = New DataView(DS1.Tables("anbar"))
        ' This sort overrides the query's order by, so rows always appear by sh_chek whichever
        ' branch built the query.
        myDataView.Sort = "sh_chek"


        DataGridView1.DataSource = myDataView


        DataGridView1.Columns(1).DataPropertyName = "name_hb"
        DataGridView1.Columns(2).DataPropertyName = "name_d"
        DataGridView1.Columns(3).DataPropertyName = "sh_chek"
        DataGridView1.Columns(4).DataPropertyName = "mablag"
        DataGridView1.Columns(5).DataPropertyName = "date_ch"
        DataGridView1.Columns(7).DataPropertyName = "vagh"
        DataGridView1.Columns(8).DataPropertyName = "code_dar"
        DataGridView1.Columns(9).DataPropertyName = "name_dar"
        DataGridView1.Columns(10).DataPropertyName = "code_v"
        DataGridView1.Columns(11).DataPropertyName = "name_v"
        DataGridView1.Columns(12).DataPropertyName = "vazeat"
        DataGridView1.Columns(13).DataPropertyName = "code_s"
        DataGridView1.Columns(14).DataPropertyName = "code_gb"
        DataGridView1.Columns(15).DataPropertyName = "code_kb"
        DataGridView1.Columns(16).DataPropertyName = "code_mb"
        DataGridView1.Columns(17).DataPropertyName = "code_tb"
        DataGridView1.Columns(18).DataPropertyName = "code_t2b"
        DataGridView1.Columns(19).DataPropertyName = "code_d"

        DS1 = Nothing
        Try
            DataGridView1.CurrentCell = Nothing

        Catch ex As Exception

        End Try

        ' Column 12 (vazeat) picks the label in column 6. Status 2 gets its own label and a pink
        ' row. Statuses 3 and 1 share one label. Anything else, including 0 or a NULL shown as "",
        ' gets the third label.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If Trim(DataGridView1.Rows(i).Cells(12).Value.ToString) = "2" Then
                    DataGridView1.Rows(i).Cells(6).Value = "ابطال شده"
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Pink
                Else
                    If Trim(DataGridView1.Rows(i).Cells(12).Value.ToString) = "3" Then
                        DataGridView1.Rows(i).Cells(6).Value = "استفاده شده"
                    Else
                        If Trim(DataGridView1.Rows(i).Cells(12).Value.ToString) = "1" Then
                            DataGridView1.Rows(i).Cells(6).Value = "استفاده شده"
                        Else
                            DataGridView1.Rows(i).Cells(6).Value = "چک سفید"

                        End If

                    End If


                End If
                ' Text comparison under Option Compare Text, as in the ch1 filter. A row dated
                ' after date_roze turns tan, which replaces the pink of a status 2 row.
                If Trim(DataGridView1.Rows(i).Cells(5).Value.ToString) > date_roze Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Tan
                End If
            Next
        End If
        Dim StyleString1 As DataGridViewCellStyle = New DataGridViewCellStyle
        StyleString1.Alignment = DataGridViewContentAlignment.BottomRight


        ' Unstyled odd rows show WhiteSmoke. The pink and tan colours set per row take precedence
        ' over it.
        Dim alternatingCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle


    End Sub
    ''' <summary>
    ''' Text in TextBox4 loads the grid, and emptying it unbinds the grid. Clearing TextBox1 or
    ''' TextBox3 therefore always leaves the grid unbound.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Trim(TextBox4.Text) <> "" Then
            data_show()
        Else

            DataGridView1.DataSource = Nothing
        End If

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text.Trim = "" Then
            DataGridView1.Columns(2).Visible = True
        Else
            DataGridView1.Columns(2).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke in the search box reloads the grid, except while reset runs.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If loadaval = True Then
            Exit Sub
        End If
        data_show()
    End Sub

    ''' <summary>
    ''' Sets the checked rows to status 2 in two passes. The first pass checks the statuses shown in
    ''' the grid: any checked row above 0 cancels the whole action, and no checked row shows a
    ''' prompt. After confirmation, each row's status is read again from the table and only rows
    ''' still at 0 are updated.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            Dim sel As Integer = 0
            If DataGridView1.Rows.Count > 0 Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    If DataGridView1.Rows(i).Cells(0).Value = True Then
                        sel = 1
                        If Val(DataGridView1.Rows(i).Cells(12).Value.ToString) > 0 Then
                            Pmsgbox.ShowMessage(1, "از چک های انتخابی قابل ابطال نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If

                    End If
                Next
                If sel = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If
                If Pmsgbox.ShowMessage(1, "آیا می خواهید چک مورد نظر ابطال شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If DataGridView1.Rows(i).Cells(0).Value = True Then
                            sel = 1
                            ' The status is read again with the same key the update will use, so a
                            ' row changed since the grid loaded is not overwritten.
                            Dim dt As New DataTable
                            Dim selCmd As New SqlCommand
                            selCmd.Connection = setcon()
                            selCmd.CommandText = "  SELECT vazeat  FROM moror_dasta_chek where  salmali=@salmali and " & ChekKeyFilter()
                            selCmd.CommandType = CommandType.Text
                            selCmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                            AddChekKeys(selCmd, DataGridView1.Rows(i))
                            Dim selAd As New SqlDataAdapter(selCmd)
                            selAd.Fill(dt)
                            ' If the key matches no row, the row is skipped.
                            If dt.Rows.Count = 0 Then
                                Continue For
                            End If
                            ' A row that is already non-zero in the table is skipped, even though
                            ' the grid showed 0.
                            If Val(dt.Rows(0).Item(0).ToString) > 0 Then
                                Continue For
                            End If
                            Dim cmd As New SqlCommand
                            cmd.Connection = setcon()
                            ' Built with the same ChekKeyFilter and parameters as the read above,
                            ' so it updates exactly the rows that read returned.
                            cmd.CommandText = " update moror_dasta_chek set vazeat=@vazeat   where salmali=@salmali and " & ChekKeyFilter()
                            cmd.CommandType = CommandType.Text
                            cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                            AddChekKeys(cmd, DataGridView1.Rows(i))
                            cmd.Parameters.AddWithValue("@vazeat", "2")
                            cmd.ExecuteNonQuery()

                        End If
                    Next
                End If
            End If
            ' sel can only be 0 here when the grid has no rows, because an empty selection already
            ' returned above.
            If sel = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Else
                data_show()

            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub

    ''' <summary>
    ''' Restores checked rows from status 2 to 0. If any checked row does not show 2 in the grid,
    ''' nothing changes. This pass takes the status from the grid and does not read it again from
    ''' the table.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            Dim sel As Integer = 0
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(0).Value = True Then
                    sel = 1
                    If Val(DataGridView1.Rows(i).Cells(12).Value.ToString) <> 2 Then
                        Pmsgbox.ShowMessage(1, "از چک های انتخابی ابطال نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
            Next
            If sel = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            ' Reached only with sel = 1, which needs at least one row, so this test always passes
            ' here.
            If DataGridView1.Rows.Count > 0 Then


                If Pmsgbox.ShowMessage(1, "آیا می خواهید چک مورد نظر برگشت ابطال شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If DataGridView1.Rows(i).Cells(0).Value = True Then
                            sel = 1

                            If Val(DataGridView1.Rows(i).Cells(12).Value.ToString) <> 2 Then
                                Continue For

                            Else
                                Dim cmd As New SqlCommand
                                cmd.Connection = setcon()
                                cmd.CommandText = " update moror_dasta_chek set vazeat=@vazeat   where salmali=@salmali and " & ChekKeyFilter()
                                cmd.CommandType = CommandType.Text
                                cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                                AddChekKeys(cmd, DataGridView1.Rows(i))
                                ' Status 0 is written whether or not the cheque number in column 3
                                ' is empty.
                                If Trim(DataGridView1.Rows(i).Cells(3).Value.ToString) = "" Then
                                    cmd.Parameters.AddWithValue("@vazeat", "0")
                                Else
                                    cmd.Parameters.AddWithValue("@vazeat", "0")
                                End If

                                cmd.ExecuteNonQuery()
                            End If

                        End If
                    Next
                End If
            End If
            If sel = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                data_show()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub

    ''' <summary>
    ''' Selects the whole current row. The Catch covers the moment when CurrentRow is Nothing, for
    ''' example while the grid is being rebound.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Lets only digits and backspace (character code 8) through. Any other key is replaced
        ' with character 0, so it never reaches the box.
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        data_show()
    End Sub

    ''' <summary>
    ''' Opens the document form only when the current row has a linked code_s, that is, when the
    ''' outer join found a sanad2 line. No current row, or a NULL that Val reads as 0, does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Try
            If Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) > 0 Then
                Form_sanad_ha1a.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Opens the help page from the folder held in buffer. If it cannot open, nothing is
            ' shown.
            Process.Start(buffer & "\helpSh" & "\Help_Shahrdari_files\Page2708.htm")
        Catch EX As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the report dataset with every view row of the year and unit, then narrows it with a
    ''' RecordSelectionFormula. With text in TextBox3, it filters by account plus code_d. With text
    ''' in TextBox1, by account only. Otherwise it uses the unit only.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Try
            ' Opens the shared connection if it is closed and ignores any error. A Fill that fails
            ' below is ignored too, so the report then opens with no rows.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()

            End If
        Catch ex As Exception

        End Try

        Dim DS As New DataSetBodje
        Dim ad As SqlDataAdapter = New SqlDataAdapter(" select  * from  show_moror_dasta_chek  where     salmali='" & id_salmali & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.set_data.con)
        Dim dt As New DataTable
        Try
            ad.Fill(DS.Tables("show_moror_dasta_chek"))

        Catch ex As Exception

        End Try
        If TextBox3.Text.Trim <> "" Then

            Dim Rpt As New MororDastaChek
            Rpt.SetDataSource(DS)
            ' chap_samat is True only for the duration of the seting call on this report.
            chap_samat = True
            seting(Rpt)
            chap_samat = False
            Rpt.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            ' When NoeMali is 3, the header parameter holds the four unit names on separate lines.
            ' Otherwise it is empty.
            If NoeMali = 3 Then
                Rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                Rpt.SetParameterValue("moshakhasat", "")
            End If
            Rpt.SetParameterValue("name_sh", set_data.name_shercat)
            ' Uses the same Val(TextBox3) conversion as data_show, so an empty box selects code_d
            ' = 0. The account codes are inserted as numbers and the unit codes as quoted strings.
            Rpt.RecordSelectionFormula = "{show_moror_dasta_chek.code_a}='" & code_a & "' and {show_moror_dasta_chek.code_sh}='" & code_sh & "' and {show_moror_dasta_chek.code_b}='" & code_b & "' and {show_moror_dasta_chek.code_da}='" & code_da & "' and {show_moror_dasta_chek.code_dy}='" & code_dy & "' and  {show_moror_dasta_chek.salmali}=" & id_salmali & " and {show_moror_dasta_chek.code_gb}=" & code_g & "and  {show_moror_dasta_chek.code_kb}=" & code_k & " and  {show_moror_dasta_chek.code_mb}=" & code_m & " and  {show_moror_dasta_chek.code_tb}=" & code_t & " and  {show_moror_dasta_chek.code_t2b}=" & code_t2 & " and  {show_moror_dasta_chek.code_d}=" & Val(TextBox3.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = Rpt
            Form_gozaresh.ShowDialog()
        Else
            Dim dt1 As New MororDastaChek1
            dt1.SetDataSource(DS)
            chap_samat = True
            seting(dt1)
            chap_samat = False

            dt1.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

            If NoeMali = 3 Then
                dt1.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else

                dt1.SetParameterValue("moshakhasat", "")
            End If
            dt1.SetParameterValue("name_sh", set_data.name_shercat)
            ' Tests the untrimmed text, so a box holding only spaces still counts as an account
            ' filter.
            If TextBox1.Text = "" Then

                dt1.RecordSelectionFormula = "{show_moror_dasta_chek.code_a}='" & code_a & "' and {show_moror_dasta_chek.code_sh}='" & code_sh & "' and {show_moror_dasta_chek.code_b}='" & code_b & "' and {show_moror_dasta_chek.code_da}='" & code_da & "' and {show_moror_dasta_chek.code_dy}='" & code_dy & "' and  {show_moror_dasta_chek.salmali}=" & id_salmali & "  "

            Else
                dt1.RecordSelectionFormula = "{show_moror_dasta_chek.code_a}='" & code_a & "' and {show_moror_dasta_chek.code_sh}='" & code_sh & "' and {show_moror_dasta_chek.code_b}='" & code_b & "' and {show_moror_dasta_chek.code_da}='" & code_da & "' and {show_moror_dasta_chek.code_dy}='" & code_dy & "' and  {show_moror_dasta_chek.salmali}=" & id_salmali & " and {show_moror_dasta_chek.code_gb}=" & code_g & "and  {show_moror_dasta_chek.code_kb}=" & code_k & " and  {show_moror_dasta_chek.code_mb}=" & code_m & " and  {show_moror_dasta_chek.code_tb}=" & code_t & " and  {show_moror_dasta_chek.code_t2b}=" & code_t2 & " "

            End If

            Form_gozaresh.CrystalReportViewer1.ReportSource = dt1
            Form_gozaresh.ShowDialog()
        End If

    End Sub


    ''' <summary>
    ''' Backspace clears the whole account chain (TextBox1 to TextBox4), not one character. Clearing
    ''' TextBox1 raises its TextChanged, which also clears TextBox5 and unbinds the grid.
    ''' </summary>
    Private Sub TextBox1_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Back Then

            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
        End If
    End Sub

    Private Sub TextBox3_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' Backspace clears the detail code and TextBox4. Emptying TextBox4 unbinds the grid
        ' through its TextChanged handler.
        If e.KeyCode = Keys.Back Then
            TextBox3.Clear()
            TextBox4.Clear()

        End If
    End Sub

    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        ' The due-date filter reloads the grid when toggled, except while reset unchecks it.
        If loadaval = True Then
            Exit Sub
        End If
        data_show()

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim path As String
        path = ""
        ' Exports the grid as it is currently bound and sorted, passing an empty path.
        ExportToExcelKoli(Me.DataGridView1, path)


    End Sub

    ''' <summary>
    ''' Sets the selection checkbox of every row at once. The change is held only in the grid until
    ''' a status button reads it.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(i).Cells(0).Value = CheckBox1.Checked
            Next
        Catch ex As Exception

        End Try

    End Sub


End Class
