' Shows and prepares the budget expense lines of the organisations (budje_masaref rows with Id 21
' to 33) for the unit chosen by set_data's codes and fiscal year, at the stage named by noe_form.
' On load it sets the grid headers and visible columns for that stage and copies the Id 20 row's
' amounts into t3, t4, t7 and t8. It closes the form when the user lacks that stage's permission.
' Otherwise it seeds the Id 20 row and the thirteen organisation rows with zero amounts if they
' are missing, then calls db_show, which fills the grid and the sum boxes from the same table.
' Option Compare Text makes every noe_form comparison ignore case.
Option Compare Text
Partial Public Class Form_Budget_ManabeMasaref
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stage selector the caller must set before the form loads. Load and db_show compare it with
    ''' "Budget_Pishnahadi", "Budget_Mosavab", "Budget_Motamem_P" and "Budget_Motamem". Any other
    ''' value leaves the headers and column widths as designed, skips the permission checks, and
    ''' makes db_show use its default MabP/MabPM/MabMs/MabMsM columns.
    ''' </summary>
    Public noe_form As String
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' t3 and t4 hold the Id 20 row's amounts for the stage being edited, and t7 and t8 those of
    ''' the stage before it. Under Budget_Pishnahadi only t3 and t4 are filled, with MabP and MabPM.
    ''' </summary>
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t8 As calriro.fensaroTexbox.TextboxX_fensaro

    ''' <summary>
    ''' The order of steps matters. A failed permission check closes the form and leaves the sub
    ''' before any row is seeded or the grid is filled. Seeding must run before db_show so that a
    ''' first open already has rows to list.
    ''' </summary>
    Private Sub Form_Budget_mosavab_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelX28.Text = ArgaBe

        '-----پیشنهادی
        Dim dtab2 As New DataTable
        ' Reads the Id 20 row before the seeding further down creates it. On the first open for a
        ' unit and year, dtab2 is therefore empty, and t3, t4, t7 and t8 stay cleared until the
        ' form is opened again.
        dtab2 = objDbfunctions.FunQry("select  Sharh, MabP, MabMs, MabMtP, MabMt, MabPM, MabMsM, MabMtPM, MabMtM, Id, darsadp, darsadmd, darsadmtp, darsadmt   from  budje_masaref  where  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' and salmali=" & Val(set_data.id_salmali) & "  and Id ='20'   ", ClsFunction.DataType.DataTable)
        t3.Clear()
        t4.Clear()

        t7.Clear()
        t8.Clear()
        ' Any exception in this block is dropped by the empty Catch, for example a missing column
        ' or a set_data.dtab with no rows. Load then goes on to seed and show rows with the form
        ' still open.
        Try
            If noe_form = "Budget_Pishnahadi" Then

                DataGridView1.Columns(1).HeaderText = "منابع  پیشنهادی"
                DataGridView1.Columns(2).HeaderText = "مصارف پیشنهادی"
                DataGridView1.Columns(3).HeaderText = "منابع مصوب"
                DataGridView1.Columns(4).HeaderText = "مصارف مصوب"
                DataGridView1.Columns(3).Visible = False
                DataGridView1.Columns(4).Visible = False
                ' The proposal stage shows only columns 1 and 2, so the description column grows
                ' from the 500 used by the other stages to 730 to fill the freed width.
                DataGridView1.Columns(0).Width = 730

                If dtab2.Rows.Count > 0 Then
                    t3.Text = (Val(dtab2.Rows(0).Item("MabP").ToString))
                    t4.Text = (Val(dtab2.Rows(0).Item("MabPM").ToString))
                End If

                ' Closes the form unless the user has DastrasiKarbaranJadid, has the budje_p_s
                ' flag set in the first row of set_data.dtab, or has a code of 110. Exit Sub then
                ' keeps the seeding and db_show from running. And does not short-circuit, so all
                ' three operands are evaluated each time. The other three stages repeat this check
                ' with their own flag.
                If ((Not DastrasiKarbaranJadid) And (set_data.dtab.Rows(0)("budje_p_s") = False) And (Val(set_data.code) <> 110)) Then
                    Me.Close()
                    Exit Sub
                End If

            End If

            ' At the approved stage, columns 1 and 2 and boxes t7/t8 show the proposal amounts
            ' (MabP, MabPM). Columns 3 and 4 and boxes t3/t4 show the approved amounts (MabMs,
            ' MabMsM).
            If noe_form = "Budget_Mosavab" Then

                DataGridView1.Columns(1).HeaderText = "منابع  پیشنهادی"
                DataGridView1.Columns(2).HeaderText = "مصارف پیشنهادی"
                DataGridView1.Columns(3).HeaderText = "منابع مصوب"
                DataGridView1.Columns(4).HeaderText = "مصارف مصوب"
                If dtab2.Rows.Count > 0 Then

                    t7.Text = (Val(dtab2.Rows(0).Item("MabP").ToString))
                    t8.Text = (Val(dtab2.Rows(0).Item("MabPM").ToString))
                    t3.Text = (Val(dtab2.Rows(0).Item("MabMs").ToString))
                    t4.Text = (Val(dtab2.Rows(0).Item("MabMsM").ToString))
                End If
                DataGridView1.Columns(3).Visible = True
                DataGridView1.Columns(4).Visible = True
                DataGridView1.Columns(0).Width = 500

                If ((Not DastrasiKarbaranJadid) And (set_data.dtab.Rows(0)("budje_ms_s") = False) And (Val(set_data.code) <> 110)) Then
                    Me.Close()
                    Exit Sub
                End If


            End If
            ' At the supplement proposal stage the pairs shift one stage along. The approved
            ' MabMs/MabMsM pair goes to t7/t8 and the MabMtP/MabMtPM pair goes to t3/t4, matching
            ' db_show's column choice for this stage.
            If noe_form = "Budget_Motamem_P" Then
                DataGridView1.Columns(1).HeaderText = "منابع مصوب"
                DataGridView1.Columns(2).HeaderText = "مصارف مصوب"
                DataGridView1.Columns(3).HeaderText = "منابع اصلاح متمم پیشنهادی"
                DataGridView1.Columns(4).HeaderText = "مصارف اصلاح متمم پیشنهادی"

                If dtab2.Rows.Count > 0 Then

                    t7.Text = (Val(dtab2.Rows(0).Item("MabMs").ToString))
                    t8.Text = (Val(dtab2.Rows(0).Item("MabMsM").ToString))
                    t3.Text = (Val(dtab2.Rows(0).Item("MabMtP").ToString))
                    t4.Text = (Val(dtab2.Rows(0).Item("MabMtPM").ToString))
                End If
                DataGridView1.Columns(3).Visible = True
                DataGridView1.Columns(4).Visible = True
                DataGridView1.Columns(0).Width = 500

                ' Same permission rule as the other stages, keyed on the budje_mt_p_s flag.
                If ((Not DastrasiKarbaranJadid) And (set_data.dtab.Rows(0)("budje_mt_p_s") = False) And (Val(set_data.code) <> 110)) Then
                    Me.Close()
                    Exit Sub
                End If

            End If


            ' At the final supplement stage, the supplement proposal pair (MabMtP, MabMtPM) is the
            ' earlier stage and the MabMt/MabMtM pair is the one being edited.
            If noe_form = "Budget_Motamem" Then
                DataGridView1.Columns(1).HeaderText = "منابع اصلاح متمم پیشنهادی"
                DataGridView1.Columns(2).HeaderText = "مصارف اصلاح متمم پیشنهادی"
                DataGridView1.Columns(3).HeaderText = "منابع اصلاح متمم"
                DataGridView1.Columns(4).HeaderText = "مصارف اصلاح متمم"

                If dtab2.Rows.Count > 0 Then
                    t7.Text = (Val(dtab2.Rows(0).Item("MabMtP").ToString))
                    t8.Text = (Val(dtab2.Rows(0).Item("MabMtPM").ToString))
                    t3.Text = (Val(dtab2.Rows(0).Item("MabMt").ToString))
                    t4.Text = (Val(dtab2.Rows(0).Item("MabMtM").ToString))
                End If
                DataGridView1.Columns(3).Visible = True
                DataGridView1.Columns(4).Visible = True
                DataGridView1.Columns(0).Width = 500


                ' Same permission rule, keyed on the budje_mt_s flag.
                If ((Not DastrasiKarbaranJadid) And (set_data.dtab.Rows(0)("budje_mt_s") = False) And (Val(set_data.code) <> 110)) Then
                    Me.Close()
                    Exit Sub
                End If

            End If

        Catch ex As Exception

        End Try

        ' Gives every other grid row a WhiteSmoke background; the style is set once here and is
        ' not touched by db_show's refills.
        Dim dataGridView1DefaultCellStyle6 As New System.Windows.Forms.DataGridViewCellStyle
        dataGridView1DefaultCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridView1DefaultCellStyle6
        Try
            ' Failures here are ignored; db_show clears the rows again before it adds any, so the
            ' grid only ever holds the rows of the current query.
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select MabP from budje_masaref " & _
                                           "where Id=20  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' " & _
                                            "and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        ' Seeds the Id 20 row with zero amounts when none exists for this unit and year. Only
        ' MabP, MabMs, MabMtP and MabMt are listed, so the M-suffixed amount columns take the
        ' table's default.
        If dt.Rows.Count < 1 Then
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "کسر می شود ارقامی که دوبار منظور شده است" + "', '0', '0', '0', '0', '20', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
        End If

        dt = objDbfunctions.FunQry("select MabP from budje_masaref " & _
                                            "where Id>20  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' " & _
                                             "and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


        ' Inserts the thirteen organisation rows, Id 21 to 33, only when no row above Id 20
        ' exists. If even one such row exists, none are added, so a partial set is left as it is.
        If dt.Rows.Count < 1 Then
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان اتوبوسرانی" + "', '0', '0', '0', '0', '21', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان آتش نشانی و خدمات ایمنی" + "', '0', '0', '0', '0', '22', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان آرامستان ها" + "', '0', '0', '0', '0', '23', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان پارکها و فضای سبز شهری" + "', '0', '0', '0', '0', '24', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان پایانه های مسافربری " + "', '0', '0', '0', '0', '25', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان تاکسیرانی " + "', '0', '0', '0', '0', '26', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان عمران" + "', '0', '0', '0', '0', '27', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)

            ' The inserts run one by one with no transaction in the shown code. A failure partway
            ' leaves some Ids present, and the Id>20 check above then skips the whole block on
            ' later opens.
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان فناوری اطلاعات و ارتباطات" + "', '0', '0', '0', '0', '28', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان قطار شهری" + "', '0', '0', '0', '0', '29', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان کشتارگاه صنعتی" + "', '0', '0', '0', '0', '30', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان مدیریت پسماند" + "', '0', '0', '0', '0', '31', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                        "values( N'" + "سازمان مدیریت حمل و نقل بار" + "', '0', '0', '0', '0', '32', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("insert into budje_masaref( Sharh, MabP, MabMs, MabMtP, MabMt, Id, code_a, code_sh, code_b, code_da, code_dy, salmali, darsadp, darsadmd, darsadmtp, darsadmt) " & _
                      "values( N'" + "سازمان میادین و ساماندهی مشاغل" + "', '0', '0', '0', '0', '33', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', '" & set_data.id_salmali & "', '0', '0', '0', '0')", ClsFunction.DataType.DataTable)
        End If
        ' Runs after the seeding, so even the first open lists the thirteen zero rows.
        db_show()

    End Sub

    ''' <summary>
    ''' Lists the organisations (budje_masaref rows with Id above 20) with the resource and expense
    ''' pair of the stage noe_form names and of the stage before it, in the column order the Load
    ''' headers give; Id goes to the hidden last column. t5, t6, t1, t2 get the column sums, then
    ''' set_jammablag recomputes the budget totals.
    ''' </summary>
    Private Sub db_show()
        ' The first pair (f1, f2) feeds grid columns 1–2 and t5/t6, and the second pair (f3, f4)
        ' feeds columns 3–4 and t1/t2. Budget_Pishnahadi and Budget_Mosavab both keep these
        ' defaults, so under the proposal stage the hidden columns still carry the MabMs pair.
        Dim f1 As String = "MabP", f2 As String = "MabPM", f3 As String = "MabMs", f4 As String = "MabMsM"
        If noe_form = "Budget_Motamem_P" Then
            f1 = "MabMs" : f2 = "MabMsM" : f3 = "MabMtP" : f4 = "MabMtPM"
        ElseIf noe_form = "Budget_Motamem" Then
            f1 = "MabMtP" : f2 = "MabMtPM" : f3 = "MabMt" : f4 = "MabMtM"
        End If
        ' Column names cannot be passed as parameters, so the names chosen above are spliced into
        ' the text while the unit codes and year are bound as parameters. isnull turns missing
        ' amounts into 0, and "order by Id" lists the rows in seeded order, 21 to 33.
        Dim cmd As New SqlClient.SqlCommand("select Sharh, isnull(" & f1 & ",0) as m1, isnull(" & f2 & ",0) as m2, isnull(" & f3 & ",0) as m3, isnull(" & f4 & ",0) as m4, Id from budje_masaref " &
            " where Id>20 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali order by Id", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        ' Fill opens the connection if it is closed and returns it to its earlier state
        ' afterwards.
        da.Fill(dt)

        DataGridView1.Rows.Clear()
        Dim j1 As Double = 0, j2 As Double = 0, j3 As Double = 0, j4 As Double = 0
        For Each r As DataRow In dt.Rows
            ' Trim strips the trailing spaces some seeded names carry. Val reads the leading
            ' number of each amount and gives 0 for empty or non-numeric text, so the grid and the
            ' sums always get a number.
            DataGridView1.Rows.Add(Trim(r("Sharh").ToString), Val(r("m1").ToString), Val(r("m2").ToString), Val(r("m3").ToString), Val(r("m4").ToString), r("Id").ToString)
            ' Each column's total is accumulated in the same pass that adds the row. For example,
            ' m1 values of 1500 and 2500 give j1 = 4000, which goes to t5 below.
            j1 += Val(r("m1").ToString) : j2 += Val(r("m2").ToString)
            j3 += Val(r("m3").ToString) : j4 += Val(r("m4").ToString)
        Next
        ' Assigning a Double to Text relies on implicit conversion, so t5 shows "4000" for the
        ' example above and "0" when no rows are found.
        t5.Text = j1
        t6.Text = j2
        t1.Text = j3
        t2.Text = j4
        ' Called only after all four sum boxes hold the new totals.
        set_jammablag()
    End Sub
End Class
