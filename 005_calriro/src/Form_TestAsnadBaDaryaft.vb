' Shows, for the current fiscal year, the received cheques and the accounting voucher lines that
' fail to match each other, for one of five cases chosen by the public shart field. When the form
' is shown, reset calls db_show. For the chosen case, db_show runs a pair of queries. One lists
' daryaft2 cheques that no sanad2 line matches on both number and amount, and the other lists
' sanad2 lines that no such cheque matches. Both results are copied by position into two tables
' and bound to the two grids. reset then puts focus on the first row of the voucher grid.
Option Compare Text

Imports System.Data.SqlClient
Imports Fensaro.modCrystal
Imports fensaro.modFarsiTools
Imports fensaro.clsControlFarsi
Imports fensaro.PublicStr

Public Class Form_TestAsnadBaDaryaft


    Public noe As Integer
    Dim dtab As New DataTable
    ''' <summary>
    ''' Scratch table that each query in db_show reassigns, so after a reload it holds only the
    ''' result of the last query run.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Set to empty text by reset after each reload of the grids.
    ''' </summary>
    Dim s1 As String
    Dim s2 As String

    ''' <summary>
    ''' One handler serves both the toolbar button and Button1, so either closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reloads both grids and then moves focus to the first cell of the voucher grid. This has to
    ''' run after db_show, which clears CurrentCell on both grids. If the voucher grid has no rows,
    ''' Rows(0) throws, the catch discards the error and the remaining selection steps are skipped.
    ''' </summary>
    Private Sub reset()
        db_show()
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
        s1 = ""
        s2 = ""

    End Sub


    ''' <summary>
    ''' Rebuilds both lists from the database on each call. Nothing from a previous call is kept,
    ''' since dt_chek and dt_sanad are new tables every time.
    ''' </summary>
    Private Sub db_show()
        ' Both tables come from the same query, so they share the columns sharh_articl, mab_bad
        ' and a. The loops below add rows into these three columns by position, whatever the
        ' source columns are called. Running the query twice gives two distinct tables, so each
        ' grid gets its own rows.
        Dim dt_chek As New DataTable
        Dim dt_sanad As New DataTable
        Dim kol As Integer
        dt_chek = objDbfunctions.FunQry("select   sharh_articl, mab_bad, sharh_articl as a from sanad2 where salmali='-100' ", ClsFunction.DataType.DataTable)
        dt_sanad = objDbfunctions.FunQry("select   sharh_articl, mab_bad, sharh_articl as a from sanad2 where salmali='-100' ", ClsFunction.DataType.DataTable)

        ' shart must equal one of these five texts exactly, compared under Option Compare Text.
        ' Any other value leaves dt_chek and dt_sanad with only the rows this query returned.
        If shart = "مغایرت اسناد دریافتنی نزد صندوق - سند افتتاحیه" Then
            ' Opening-voucher case: cheques with code_d '0' for the current year whose sh_chek
            ' appears as sh_fish on no debit line that has the same amount, code_g 9, code_k 15,
            ' code_m 1, either spelling of the opening-voucher type, and a description other than
            ' the two closing-entry texts.
            dt = objDbfunctions.FunQry("select  code_d,mablag_chek,sh_chek  from daryaft2 as a where code_d='0' and salmali='" & set_data.id_salmali & "' and sh_chek not in( select sh_fish from sanad2 where mab_bad>'0' and mab_bad=a.mablag_chek  and  (noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه')  and salmali='" & set_data.id_salmali & "' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  )   ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    ' A cheque lands in dt_chek with code_d under sharh_articl, its amount under mab_bad
                    ' and its cheque number under a. Val keeps only the leading number of the
                    ' text, so "1250000.00" gives 1250000 and non-numeric text gives 0.
                    dt_chek.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If

            dt = objDbfunctions.FunQry("select code_s,mab_bad,sh_fish from sanad2 as a where  mab_bad>'0' and (noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه')  and salmali='" & set_data.id_salmali & "' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  and sh_fish not in(select  sh_chek  from daryaft2 where  a.mab_bad=mablag_chek  and code_d='0' and salmali='" & set_data.id_salmali & "' )    ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    dt_sanad.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If
        End If

        If shart = "مغایرت اسناد دریافتنی نزد صندوق - دریافت" Then
            ' Receipt case: cheques with a nonzero code_d, checked against debit lines whose
            ' noe_atf is the receipt type and whose description contains the receipt word. Opening
            ' vouchers are left out.
            dt = objDbfunctions.FunQry("select  code_d,mablag_chek,sh_chek  from daryaft2 as a where code_d<>'0' and salmali='" & set_data.id_salmali & "' and sh_chek not in( select sh_fish from sanad2 where mab_bad>'0' and mab_bad=a.mablag_chek  and  noe_atf=N'دريافت' and sharh_articl like N'%دریافت%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  )   ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1

                    dt_chek.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If

            ' Voucher side of the receipt case, compared only against cheques with a nonzero
            ' code_d.
            dt = objDbfunctions.FunQry("select code_s,mab_bad,sh_fish from sanad2 as a where  mab_bad>'0' and noe_atf=N'دريافت' and sharh_articl like N'%دریافت%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  and sh_fish not in(select  sh_chek  from daryaft2 where  a.mab_bad=mablag_chek  and code_d<>'0' and salmali='" & set_data.id_salmali & "' )    ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1

                    dt_sanad.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If
        End If

        If shart = "مغایرت اسناد دریافتنی نزد صندوق - برگشتی به صندوق" Then
            ' Returned-to-cashbox case: only cheques joined through vosol_bargashti2 to a
            ' current-year vosol_bargashti1 header flagged Bargashtsandog = 1. The join on both
            ' salmali and code ties each line to its own header.
            dt = objDbfunctions.FunQry("select  daryaft2.code_d,daryaft2.mablag_chek,daryaft2.sh_chek  FROM            daryaft2 INNER JOIN  vosol_bargashti2 ON daryaft2.salmali = vosol_bargashti2.salmali AND daryaft2.id = vosol_bargashti2.id_chek INNER JOIN  vosol_bargashti1 ON vosol_bargashti2.salmali = vosol_bargashti1.salmali AND vosol_bargashti2.code = vosol_bargashti1.code WHERE        (vosol_bargashti1.salmali ='" & set_data.id_salmali & "') AND (vosol_bargashti1.Bargashtsandog = 1) AND  daryaft2.sh_chek not in( select sh_fish from sanad2 where mab_bad>'0' and mab_bad=daryaft2.mablag_chek  and  noe_atf=N'وصول چک' and sharh_articl like N'%دریافت%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'%برگشت به صندوق%' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  )   ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    dt_chek.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If

            ' Voucher side: debit lines of the cheque-collection type whose description contains
            ' the returned-to-cashbox text. A line is dropped when a cheque reached through the
            ' same joins has that number and amount.
            dt = objDbfunctions.FunQry("select code_s,mab_bad,sh_fish from sanad2 as a where  mab_bad>'0' and noe_atf=N'وصول چک' and sharh_articl like N'%برگشت به صندوق%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  and sh_fish not in(select  daryaft2.sh_chek  FROM            daryaft2 INNER JOIN  vosol_bargashti2 ON daryaft2.salmali = vosol_bargashti2.salmali AND daryaft2.id = vosol_bargashti2.id_chek INNER JOIN  vosol_bargashti1 ON vosol_bargashti2.salmali = vosol_bargashti1.salmali AND vosol_bargashti2.code = vosol_bargashti1.code WHERE        (vosol_bargashti1.salmali ='" & set_data.id_salmali & "') AND (vosol_bargashti1.Bargashtsandog = 1) AND   a.mab_bad=daryaft2.mablag_chek   )    ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    dt_sanad.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If
        End If

        If shart = "مغایرت اسناد دریافتنی نزد صندوق - واگذاری به بانک" Then
            ' Bank-deposit case: cheques joined through nagde_vagozari_daryafty2 to a current-year
            ' header with nagde = 0. Unlike the earlier cases, matching uses the credit amount
            ' mab_bas instead of mab_bad.
            dt = objDbfunctions.FunQry("select  daryaft2.code_d,daryaft2.mablag_chek,daryaft2.sh_chek  FROM            daryaft2 INNER JOIN  nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek INNER JOIN  nagde_vagozari_daryafty1 ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_daryafty1.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_daryafty1.code WHERE        (nagde_vagozari_daryafty1.salmali ='" & set_data.id_salmali & "') AND (nagde_vagozari_daryafty1.nagde = 0) AND  daryaft2.sh_chek not in( select sh_fish from sanad2 where mab_bas>'0' and mab_bas=daryaft2.mablag_chek  and  noe_atf=N'نقد چک' and sharh_articl like N'%واگذاری%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  )   ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    dt_chek.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If

            ' The voucher amount is read from mab_bas here, but it still fills the mab_bad column
            ' of dt_sanad because rows are added by position.
            dt = objDbfunctions.FunQry("select code_s,mab_bas,sh_fish from sanad2 as a where  mab_bas>'0' and noe_atf=N'نقد چک' and sharh_articl like N'%واگذاری%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  and sh_fish not in(select  daryaft2.sh_chek  FROM            daryaft2 INNER JOIN  nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek INNER JOIN  nagde_vagozari_daryafty1 ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_daryafty1.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_daryafty1.code WHERE        (nagde_vagozari_daryafty1.salmali ='" & set_data.id_salmali & "') AND (nagde_vagozari_daryafty1.nagde = 0) AND   a.mab_bas=daryaft2.mablag_chek   )    ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1

                    dt_sanad.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If
        End If

        If shart = "مغایرت اسناد دریافتنی نزد صندوق - عودت چک" Then
            ' Returned-cheque case: cheques on a current-year odat_chek_dayafti header. Any cheque
            ' id listed under a vosol_bargashti1 header with Bargashtsandog = 0 is left out, and
            ' so is any cheque whose daryaft2 row has noe 4. Matching again uses mab_bas.
            dt = objDbfunctions.FunQry("select  daryaft2.code_d,daryaft2.mablag_chek,daryaft2.sh_chek  FROM            daryaft2 INNER JOIN  odat_chek_dayafti2 ON daryaft2.salmali = odat_chek_dayafti2.salmali AND daryaft2.id = odat_chek_dayafti2.id_chek INNER JOIN  odat_chek_dayafti1 ON odat_chek_dayafti2.salmali = odat_chek_dayafti1.salmali AND odat_chek_dayafti2.code = odat_chek_dayafti1.code WHERE        (odat_chek_dayafti1.salmali ='" & set_data.id_salmali & "')and odat_chek_dayafti2.id_chek not in(SELECT        dbo.vosol_bargashti2.id_chek FROM            dbo.vosol_bargashti1 INNER JOIN      dbo.vosol_bargashti2 ON dbo.vosol_bargashti1.salmali = dbo.vosol_bargashti2.salmali AND dbo.vosol_bargashti1.code = dbo.vosol_bargashti2.code WHERE        (dbo.vosol_bargashti1.Bargashtsandog = 0) ) AND (odat_chek_dayafti2.id_chek NOT IN  (SELECT        id  FROM            daryaft2 AS daryaft2_1   WHERE        (noe = 4)))  AND  daryaft2.sh_chek not in( select sh_fish from sanad2 where mab_bas>'0' and mab_bas=daryaft2.mablag_chek  and  noe_atf=N'عودت چک' and sharh_articl like N'%عودت چک%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  )   ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    dt_chek.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If

            ' The voucher-side subquery repeats both exclusions, so the two sides are compared
            ' against the same set of cheques.
            dt = objDbfunctions.FunQry("select code_s,mab_bas,sh_fish from sanad2 as a where  mab_bas>'0' and noe_atf=N'عودت چک' and sharh_articl like N'%عودت چک%'  and salmali='" & set_data.id_salmali & "' and  noe_atf<>N'سند افتتاحيه' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' AND (code_g = 9) AND (code_k = 15) AND (code_m = 1)  and sh_fish not in(select  daryaft2.sh_chek  FROM            daryaft2 INNER JOIN  odat_chek_dayafti2 ON daryaft2.salmali = odat_chek_dayafti2.salmali AND daryaft2.id = odat_chek_dayafti2.id_chek INNER JOIN  odat_chek_dayafti1 ON odat_chek_dayafti2.salmali = odat_chek_dayafti1.salmali AND odat_chek_dayafti2.code = odat_chek_dayafti1.code WHERE        (odat_chek_dayafti1.salmali ='" & set_data.id_salmali & "')  AND   a.mab_bas=daryaft2.mablag_chek and odat_chek_dayafti2.id_chek not in(SELECT        dbo.vosol_bargashti2.id_chek FROM            dbo.vosol_bargashti1 INNER JOIN      dbo.vosol_bargashti2 ON dbo.vosol_bargashti1.salmali = dbo.vosol_bargashti2.salmali AND dbo.vosol_bargashti1.code = dbo.vosol_bargashti2.code WHERE        (dbo.vosol_bargashti1.Bargashtsandog = 0) ) AND (odat_chek_dayafti2.id_chek NOT IN  (SELECT        id  FROM            daryaft2 AS daryaft2_1   WHERE        (noe = 4)))   )    ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For kol = 0 To dt.Rows.Count - 1
                    dt_sanad.Rows.Add(dt.Rows(kol)(0).ToString, Val(dt.Rows(kol)(1).ToString), dt.Rows(kol)(2).ToString)
                Next
            End If
        End If

        ' The old table is detached first and column generation is turned off, so the grid keeps
        ' its designer columns. These are then bound by DataPropertyName to the shared column
        ' names. Each grid needs at least three columns, or Columns(2) throws.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False

        ' dt_sanad holds voucher lines with no matching cheque and goes to DataGridView1. dt_chek holds cheques
        ' with no matching voucher line and goes to DataGridView2.
        DataGridView1.DataSource = dt_sanad
        DataGridView1.Columns(0).DataPropertyName = "sharh_articl"
        DataGridView1.Columns(1).DataPropertyName = "mab_bad"
        DataGridView1.Columns(2).DataPropertyName = "a"

        ' Both grids share this one style object, so changing it alters the alternate rows of
        ' each.
        Dim dataGridViewCellStyle4 As New DataGridViewCellStyle
        dataGridViewCellStyle4.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4
        Try
            ' Clearing CurrentCell leaves no row highlighted after binding. The catch ignores any
            ' failure here.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

        ' The cheque grid is bound in the same way, but reset does not give it focus afterwards.
        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False

        DataGridView2.DataSource = dt_chek
        DataGridView2.Columns(0).DataPropertyName = "sharh_articl"
        DataGridView2.Columns(1).DataPropertyName = "mab_bad"
        DataGridView2.Columns(2).DataPropertyName = "a"

        DataGridView2.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4
        Try
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_Entekhabe_Deh_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub Form_Entekhabe_Deh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Chooses the reconciliation case. It must hold one of the five texts tested in db_show before
    ''' the form is shown, because reset runs from the Shown event.
    ''' </summary>
    Public shart As String

    ''' <summary>
    ''' Loading runs on Shown rather than Load, so the grids are filled only after the form first
    ''' appears, and only once per form instance.
    ''' </summary>
    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub
End Class
