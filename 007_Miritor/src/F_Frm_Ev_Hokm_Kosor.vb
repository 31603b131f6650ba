''' <summary>
''' Lists people for the unit held in the shared set_data object and, for the person picked, the
''' records stored in p_Ev_Hokm_Kosor_moshakhasat. From there it opens
''' F_Frm_Ev_Hokm_Kosor_moshakhasat to add or edit a record, or F_Frm_Ev_Hokm_Kosor_Kosor for the
''' selected record. dg1_show fills DataGridView1 with one of two queries chosen by c1. That list is
''' narrowed by a unit filter, by the user's Sath level and by the text in t1 or t2. Picking a
''' person runs dg2_show, which fills DataGridView2. Most handlers first copy the five unit codes
''' from the person's row into set_data and recheck that the person still exists, so the grids and
''' dialogs act on that row's unit; the codes set_data held at Load are kept in the public fields
''' and written back on close. Two menu items export the latest record per person, with its item
''' lines, to Excel.
''' </summary>
Public Class F_Frm_Ev_Hokm_Kosor
    ''' <summary>
    ''' Public flag set just before the details dialog opens: True when a new record is started,
    ''' False when the record selected in DataGridView2 is being edited.
    ''' </summary>
    Public new_hokm As Boolean
    Dim row As Integer = 0
    ''' <summary>
    ''' Pieces of the DataView row filter that dg1_show joins; t1_TextChanged sets s2 and
    ''' t2_TextChanged sets s3.
    ''' </summary>
    Dim s1 As String
    Dim s2 As String
    Dim s3 As String
    Dim s4 As String
    ''' <summary>
    ''' True only while Frm_Ev_Ahkam_Load clears t1 and t2 and sets c1. Those changes raise
    ''' TextChanged and SelectedIndexChanged, which call dg1_show, and the flag makes those calls
    ''' return at once so the list loads a single time afterwards.
    ''' </summary>
    Dim lodeaval As Boolean
    ''' <summary>
    ''' code_a through code_dy hold the set_data unit codes captured at Load. They are written back
    ''' into set_data on close and when TDeh is cleared with Backspace, undoing the row codes that
    ''' the handlers copy in.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    ''' <summary>
    ''' Form-level table that the two Sorted handlers reuse for their lookups; dg1_show and dg2_show
    ''' declare their own local dt instead.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Adds or edits a record for the selected person. With a record selected in DataGridView2 it
    ''' edits that record; otherwise it starts a new one, but only after
    ''' DateFunction.test_personelmotabar accepts the person's code.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' A current row alone is not enough, because dg1_show and DataGridView1_Sorted deselect
        ' the current row after loading; the user has to pick a person first.
        If (DataGridView1.SelectedRows.Count() = 0) Or (DataGridView1.CurrentRow() Is Nothing) Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                         MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Cells 6 to 10 are bound to code_a through code_dy in dg1_show, so reordering those
            ' grid columns would make every handler send the wrong codes. A DBNull cell yields an
            ' empty string, while a cell whose Value is Nothing throws, and the Try then stops the
            ' copying at that point.
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try
        ' Rechecks the person by code_p plus all five codes. Zero rows means the row was removed
        ' after the grid loaded, so the list is reloaded instead of a dialog being opened.
        Dim dtekh As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                                       set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                       set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If
        ' Edit versus add depends only on whether DataGridView2 has a selected row. dg2_show
        ' clears its current cell after loading, so a record must be clicked before it can be
        ' edited.
        If DataGridView2.SelectedRows.Count() > 0 Then

            ' Confirms the selected record still exists. shomare comes from Val of cell 0, e.g.
            ' "12" gives 12 and an empty cell gives 0; 0 matches no record, so DataGridView2 is
            ' reloaded.
            Dim dtekh1 As DataTable = objDbfunctions.FunQry("select olaviat FROM p_Ev_Hokm_Kosor_moshakhasat where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                            set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                            set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and shomare='" & Val(DataGridView2.CurrentRow().Cells(0).Value.ToString()) & "'    ", ClsFunction.DataType.DataTable)
            If dtekh1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                                            MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg2_show()
                Exit Sub
            End If
            new_hokm = False
            ' The record number reaches the details form through t5.Tag; an empty Tag is written
            ' for a new record.
            F_Frm_Ev_Hokm_Kosor_moshakhasat.t5.Tag = Val(DataGridView2.CurrentRow().Cells(0).Value.ToString())


        Else
            ' For a new record this check must pass; on False the handler returns without opening
            ' anything.
            If DateFunction.test_personelmotabar(Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString())) = False Then
                Exit Sub
            End If



            new_hokm = True
            F_Frm_Ev_Hokm_Kosor_moshakhasat.t5.Tag = ""
        End If
        ' The person's code and name are taken from cells 1 and 2 and passed into the details
        ' form's t1 and t2.
        F_Frm_Ev_Hokm_Kosor_moshakhasat.t1.Text = (Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()))
        F_Frm_Ev_Hokm_Kosor_moshakhasat.t2.Text = (Trim(DataGridView1.CurrentRow().Cells(2).Value.ToString()))
        If new_hokm = True Then

            row = DataGridView2.Rows.Count - 1
        Else
            row = DataGridView2.CurrentCell.RowIndex

        End If
        ' The details form is used through its default instance. Disposing it after ShowDialog
        ' returns means the next access builds a fresh instance, so values from this session do
        ' not carry over.
        F_Frm_Ev_Hokm_Kosor_moshakhasat.ShowDialog()
        F_Frm_Ev_Hokm_Kosor_moshakhasat.Dispose()

    End Sub

    ''' <summary>
    ''' Opens F_Frm_Ev_Hokm_Kosor_Kosor for the record selected in DataGridView2. It first copies
    ''' the row's codes, rechecks the person, and checks that a record with that shomare still
    ''' exists under the person's codes.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If (DataGridView2.SelectedRows.Count() = 0) Or (DataGridView2.CurrentRow() Is Nothing) Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                         MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try


        Dim dtekh As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                              set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                              set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If

        ' A stale shomare (record deleted elsewhere) returns no rows here, and the records grid is
        ' reloaded instead of the dialog opening.
        Dim dtekh1 As DataTable = objDbfunctions.FunQry("select shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & Val(DataGridView2.CurrentRow().Cells(0).Value.ToString()) & "' and  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                        set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                        set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                                        MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg2_show()
            Exit Sub
        End If



        ' The record's key and dates are passed from DataGridView2: Val of cell 0 as sh_hokm, cell
        ' 1 as date_sodor, cell 2 as data_ejra, and cell 5 (bound to date_atbar in dg2_show) as
        ' data_etebar.
        F_Frm_Ev_Hokm_Kosor_Kosor.sh_hokm = Val(DataGridView2.CurrentRow().Cells(0).Value.ToString())
        F_Frm_Ev_Hokm_Kosor_Kosor.data_ejra = Trim(DataGridView2.CurrentRow().Cells(2).Value.ToString())
        F_Frm_Ev_Hokm_Kosor_Kosor.data_etebar = Trim(DataGridView2.CurrentRow().Cells(5).Value.ToString())
        F_Frm_Ev_Hokm_Kosor_Kosor.date_sodor = (Trim(DataGridView2.CurrentRow().Cells(1).Value.ToString()))
        F_Frm_Ev_Hokm_Kosor_Kosor.t1.Text = (Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()))
        F_Frm_Ev_Hokm_Kosor_Kosor.t2.Text = (Trim(DataGridView1.CurrentRow().Cells(2).Value.ToString()))

        F_Frm_Ev_Hokm_Kosor_Kosor.ShowDialog()
        F_Frm_Ev_Hokm_Kosor_Kosor.Dispose()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes back the codes captured at Load, so anything reading set_data after this form closes
    ''' sees the unit it had before, not the last row picked here. Every place in this file that
    ''' changes the five codes calls setSalmali(DateSalentekhabi) right after them; keep that
    ''' pairing when adding one.
    ''' </summary>
    Private Sub F_Frm_Ev_Hokm_Kosor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)

    End Sub

    ''' <summary>
    ''' Enter moves on to the code box t1, and F1 opens Form_Tarif_Deh_a and reloads the list once
    ''' it closes.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
            dg1_show()
        End If
        ' Backspace empties the whole box rather than one character, restores the Load codes and
        ' reloads. With TDeh empty, dg1_show no longer adds its code_sh..code_dy filter.
        If e.KeyCode = Keys.Back Then
            TDeh.Clear()
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
            dg1_show()
        End If


    End Sub

    ''' <summary>
    ''' Escape closes the form; F2 runs reset_n, the same path as ToolStripButton6.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            reset_n()
        End If
        If e.KeyCode = Keys.F5 Then

        End If
    End Sub

    Public Sub set_dg1_show()

    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView1 from the database, applies the text filter and then rewrites the
    ''' latest-record columns. Afterwards it leaves no person selected and DataGridView2 empty.
    ''' </summary>
    Public Sub dg1_show()
        ' Returns at once during Load; see lodeaval.
        If lodeaval = True Then

            Exit Sub
        End If
        Dim dt As New DataTable
        Try
            ' The grid is unbound first; if that throws, the reload is abandoned and the old rows
            ' stay.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Dim tdh As String = ""
        ' When TDeh has text, the list is narrowed to the code_sh, code_b, code_da and code_dy
        ' held in set_data. code_a is applied separately in both main queries.
        If TDeh.Text.Trim <> "" Then
            tdh = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        End If


        ' Index 0 lists rows from p_etlate_persnel that pass the date checks in the query below.
        ' Any other index lists everyone with rows of noe_hokm N'حقوق' in
        ' p_Ev_Ahkam_Moshakhasat_show.
        If c1.SelectedIndex = 0 Then
            Dim dt2 As New DataTable
            ' The user's highest Sath above '0' in UserD sets how deep the access filter goes: 5
            ' matches all codes down to code_dy, 4 down to code_da, 3 to code_b, 2 to code_sh, 1
            ' to code_a. With no UserD rows, MAX returns one NULL row, Val("") gives 0, no branch
            ' matches and no access filter is added.
            dt2 = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                If Val(dt2.Rows(0)(0).ToString) = 5 Then
                    ' At level 5 a person stays only if UserD has a row for this Id with the
                    ' person's code_a, code_sh, code_b, code_da and code_dy. The subquery names
                    ' p_etlate_persnel, so the other branch repeats these clauses against
                    ' p_Ev_Ahkam_Moshakhasat_show.
                    tdh = tdh & " and code_dy in( select  code_dy from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_etlate_persnel.code_a=code_a and p_etlate_persnel.code_sh=code_sh and p_etlate_persnel.code_b=code_b and p_etlate_persnel.code_da=code_da and p_etlate_persnel.code_dy=code_dy  ) "
                End If
                If Val(dt2.Rows(0)(0).ToString) = 4 Then
                    tdh = tdh & " and code_da in( select  code_da from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_etlate_persnel.code_a=code_a and p_etlate_persnel.code_sh=code_sh and p_etlate_persnel.code_b=code_b and p_etlate_persnel.code_da=code_da   ) "
                End If
                If Val(dt2.Rows(0)(0).ToString) = 3 Then
                    tdh = tdh & " and code_b in( select  code_b from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_etlate_persnel.code_a=code_a and p_etlate_persnel.code_sh=code_sh and p_etlate_persnel.code_b=code_b    ) "
                End If


                If Val(dt2.Rows(0)(0).ToString) = 2 Then
                    tdh = tdh & " and code_sh in( select  code_sh from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_etlate_persnel.code_a=code_a and p_etlate_persnel.code_sh=code_sh   ) "
                End If

                If Val(dt2.Rows(0)(0).ToString) = 1 Then
                    tdh = tdh & " and code_a in( select  code_a from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_etlate_persnel.code_a=code_a   ) "
                End If

            End If
            ' When set_narmafzar.NoeMali is not 3, tdh is emptied. That drops both the access
            ' filter and the TDeh unit filter, leaving code_a as the only unit restriction.
            If set_narmafzar.NoeMali <> 3 Then
                tdh = ""
            End If


            ' Keeps a person when two conditions hold. First, code_p must not have a
            ' latest-olaviat row whose decree type has vaziat N'پایان خدمت' with date_ejra on or
            ' before today. Second, code_p must have a row at the latest olaviat among the type
            ' N'حکم استخدام' with date_ejra on or before today and date_atabar on or after today,
            ' empty or NULL. Today is dRemoteDate passed through MiladiToShamsi.tabdil and
            ' compared as text.
            dt = objDbfunctions.FunQry("SELECT     (select name_dy from dehyari where dbo.p_etlate_persnel.code_dy=code_dy and dbo.p_etlate_persnel.code_da=code_da and dbo.p_etlate_persnel.code_sh=code_sh and dbo.p_etlate_persnel.code_b=code_b and dbo.p_etlate_persnel.code_a=code_a) as name_dy,   code_p, name_p + N' ' + family_p AS name_p,  code_a, code_sh, code_b, code_da, code_dy,(select  max(olaviat)   as olaviat  from p_Ev_Ahkam_Moshakhasat_show  where noe_hokm=N'حقوق'   and code_a=dbo.p_etlate_persnel.code_a  and code_sh=dbo.p_etlate_persnel.code_sh and code_b=dbo.p_etlate_persnel.code_b and code_da=dbo.p_etlate_persnel.code_da and code_dy=dbo.p_etlate_persnel.code_dy  and code_p=dbo.p_etlate_persnel.code_p      ) as olaviat ,  (SELECT     b.sh_hokm FROM           p_Ev_Hokm_Kosor_moshakhasat AS b WHERE         (dbo.p_etlate_persnel.code_p = code_p) AND    (dbo.p_etlate_persnel.code_dy = code_dy) AND     (b.date_sodor IN        (SELECT        MAX(date_sodor) AS Expr1     FROM           p_Ev_Hokm_Kosor_moshakhasat         WHERE        (b.code_p = code_p) AND (b.code_da = code_da) AND (b.code_dy = code_dy)))) as sh_h,(SELECT   b.date_sodor FROM           p_Ev_Hokm_Kosor_moshakhasat AS b WHERE    (dbo.p_etlate_persnel.code_p = code_p) AND    (dbo.p_etlate_persnel.code_dy = code_dy) AND       (b.date_sodor IN        (SELECT        MAX(date_sodor) AS Expr1     FROM           p_Ev_Hokm_Kosor_moshakhasat         WHERE        (b.code_p = code_p) AND (b.code_da = code_da) AND (b.code_dy = code_dy)))) as date_h    FROM            dbo.p_etlate_persnel WHERE     (code_p NOT IN  (SELECT     dbo.p_Ev_Ahkam_Moshakhasat_show.code_p  FROM         dbo.p_Ev_Ahkam_Moshakhasat_show LEFT OUTER JOIN          dbo.p_Ev_Anvae_Hokm ON dbo.p_Ev_Ahkam_Moshakhasat_show.name_hokm = dbo.p_Ev_Anvae_Hokm.anvan  WHERE     (dbo.p_Ev_Anvae_Hokm.vaziat = N'پایان خدمت' and  dbo.p_Ev_Ahkam_Moshakhasat_show.date_ejra<='" & Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)) & "'   and dbo.p_Ev_Ahkam_Moshakhasat_show.olaviat in (select max(a.olaviat) from dbo.p_Ev_Ahkam_Moshakhasat_show as a where a.code_p=dbo.p_Ev_Ahkam_Moshakhasat_show.code_p and a.code_a= dbo.p_Ev_Ahkam_Moshakhasat_show.code_a and a.code_sh= dbo.p_Ev_Ahkam_Moshakhasat_show.code_sh and a.code_b= dbo.p_Ev_Ahkam_Moshakhasat_show.code_b and a.code_da= dbo.p_Ev_Ahkam_Moshakhasat_show.code_da and a.code_dy= dbo.p_Ev_Ahkam_Moshakhasat_show.code_dy ) ))) AND    code_p   IN  ( SELECT  code_p    FROM         dbo.p_Ev_Ahkam_Moshakhasat_show WHERE     (dbo.p_Ev_Ahkam_Moshakhasat_show.olaviat IN  (SELECT     MAX(a.olaviat) AS Expr1  FROM         dbo.p_Ev_Ahkam_Moshakhasat_show a LEFT OUTER JOIN      dbo.p_Ev_Anvae_Hokm ON a.name_hokm = dbo.p_Ev_Anvae_Hokm.anvan      WHERE    dbo.p_Ev_Anvae_Hokm.anvan = N'حکم استخدام' AND dbo.p_Ev_Anvae_Hokm.noe = N'حقوق' AND a.code_p = p_Ev_Ahkam_Moshakhasat_show.code_p  and a.code_a= dbo.p_Ev_Ahkam_Moshakhasat_show.code_a and a.code_sh= dbo.p_Ev_Ahkam_Moshakhasat_show.code_sh and a.code_b= dbo.p_Ev_Ahkam_Moshakhasat_show.code_b and a.code_da= dbo.p_Ev_Ahkam_Moshakhasat_show.code_da and a.code_dy= dbo.p_Ev_Ahkam_Moshakhasat_show.code_dy  and  dbo.p_Ev_Ahkam_Moshakhasat_show.date_ejra<='" & Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)) & "' and (dbo.p_Ev_Ahkam_Moshakhasat_show.date_atabar>='" & Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)) & "' or dbo.p_Ev_Ahkam_Moshakhasat_show.date_atabar=''  or dbo.p_Ev_Ahkam_Moshakhasat_show.date_atabar is null))))  and code_a='" & set_data.code_a & "'  " & tdh & "  order by  code_dy,code_p", ClsFunction.DataType.DataTable)
        Else

            Dim dt2 As New DataTable
            dt2 = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                If Val(dt2.Rows(0)(0).ToString) = 5 Then
                    tdh = tdh & " and code_dy in( select  code_dy from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh and p_Ev_Ahkam_Moshakhasat_show.code_b=code_b and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy  ) "
                End If
                If Val(dt2.Rows(0)(0).ToString) = 4 Then
                    tdh = tdh & " and code_da in( select  code_da from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh and p_Ev_Ahkam_Moshakhasat_show.code_b=code_b and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da   ) "
                End If
                If Val(dt2.Rows(0)(0).ToString) = 3 Then
                    tdh = tdh & " and code_b in( select  code_b from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh and p_Ev_Ahkam_Moshakhasat_show.code_b=code_b    ) "
                End If


                If Val(dt2.Rows(0)(0).ToString) = 2 Then
                    tdh = tdh & " and code_sh in( select  code_sh from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh   ) "
                End If

                If Val(dt2.Rows(0)(0).ToString) = 1 Then
                    tdh = tdh & " and code_a in( select  code_a from Chekad_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Ahkam_Moshakhasat_show.code_a=code_a   ) "
                End If



            End If
            If set_narmafzar.NoeMali <> 3 Then
                tdh = ""
            End If

            ' Reads p_Ev_Ahkam_Moshakhasat_show directly: rows of noe_hokm N'حقوق' for code_a and
            ' tdh, grouped so each person and unit-code combination gives one row with its highest
            ' olaviat. No date or status test is applied in this mode.
            dt = objDbfunctions.FunQry("SELECT (select name_dy from dehyari where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a) as name_dy, code_p,(name_p+ ' ' + family_p)  as name_p  ,max(olaviat) as olaviat ,  code_a, code_sh, code_b, code_da, code_dy,(SELECT     b.sh_hokm FROM           p_Ev_Hokm_Kosor_moshakhasat AS b WHERE      (a.code_p = code_p) AND    (a.code_dy = code_dy) AND  (b.date_sodor IN        (SELECT        MAX(date_sodor) AS Expr1     FROM           p_Ev_Hokm_Kosor_moshakhasat         WHERE        (b.code_p = code_p) AND (b.code_da = code_da) AND (b.code_dy = code_dy)))) as sh_h,(SELECT   b.date_sodor FROM           p_Ev_Hokm_Kosor_moshakhasat AS b WHERE      (a.code_p = code_p) AND    (a.code_dy = code_dy)  AND        (b.date_sodor IN        (SELECT        MAX(date_sodor) AS Expr1     FROM           p_Ev_Hokm_Kosor_moshakhasat         WHERE        (b.code_p = code_p) AND (b.code_da = code_da) AND (b.code_dy = code_dy)))) as date_h  FROM p_Ev_Ahkam_Moshakhasat_show as a where noe_hokm=N'حقوق'   and code_a='" & set_data.code_a & "'  " & tdh & "    group by code_p,(name_p+ ' ' + family_p),  code_a, code_sh, code_b, code_da, code_dy  order by  code_dy,code_p ,olaviat  DESC  ", ClsFunction.DataType.DataTable)
        End If
        Try
            ' The filter is s1 to s4 joined with no AND between them. t1_Enter and t2_Enter clear
            ' the other box, so normally only s2 or s3 is set. An expression the DataView rejects
            ' throws and is ignored here, leaving the table unfiltered.
            If s1 = "" And s2 = "" And s3 = "" And s4 = "" Then
                dt.DefaultView.RowFilter = s1 & s2 & s3 & s4
            Else
                dt.DefaultView.RowFilter = s1 & s2 & s3 & s4
            End If


        Catch ex As Exception

        End Try
        ' Columns are mapped by fixed index. The handlers read code_p from cell 1, the name from
        ' cell 2 and the unit codes from cells 6 to 10, so these indexes must stay in step with
        ' them.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.Columns(0).DataPropertyName = "name_dy"
        DataGridView1.Columns(1).DataPropertyName = "code_p"
        DataGridView1.Columns(2).DataPropertyName = "name_p"
        ' sh_h and date_h come from subqueries that take the p_Ev_Hokm_Kosor_moshakhasat row with
        ' the latest date_sodor for the same code_p, code_da and code_dy; the loop below then
        ' overwrites them.
        DataGridView1.Columns(3).DataPropertyName = "sh_h"
        DataGridView1.Columns(4).DataPropertyName = "date_h"
        DataGridView1.Columns(5).DataPropertyName = "olaviat"
        DataGridView1.Columns(6).DataPropertyName = "code_a"
        DataGridView1.Columns(7).DataPropertyName = "code_sh"
        DataGridView1.Columns(8).DataPropertyName = "code_b"
        DataGridView1.Columns(9).DataPropertyName = "code_da"
        DataGridView1.Columns(10).DataPropertyName = "code_dy"
        ' Mono binds a column only to the DataPropertyName it holds when the source is set.
        DataGridView1.DataSource = dt
        ' For each listed row, cells 3 and 4 are replaced with the shomare and date_sodor of the
        ' highest-shomare record. The lookup filters by the unit codes in set_data, not the row's
        ' own cells 6 to 10, so it depends on what set_data holds when the list loads. It issues
        ' one query per row.
        If DataGridView1.Rows.Count > 0 Then

            For i = 0 To DataGridView1.Rows.Count - 1
                Dim dt2 As DataTable = objDbfunctions.FunQry("SELECT top 1 shomare,date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where code_p='" & Trim(DataGridView1.Rows(i).Cells(1).Value.ToString()) & "'   and code_a='" & _
                                                             set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                             set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by shomare  DESC ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    DataGridView1.Rows(i).Cells(3).Value = Trim(dt2.Rows(0)(0).ToString())
                    DataGridView1.Rows(i).Cells(4).Value = Trim(dt2.Rows(0)(1).ToString())
                End If


            Next
        End If
        Try
            ' Leaves no row selected, so the handlers that test SelectedRows act only after the
            ' user picks a person.
            DataGridView1.CurrentRow.Selected = False


        Catch ex As Exception

        End Try

        Try
            ' Clears the records grid, whose rows belonged to the previously selected person.
            DataGridView2.DataSource = Nothing


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Captures the incoming set_data codes before anything can overwrite them, then loads the list
    ''' once.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        new_hokm = True


        lodeaval = True

        t1.Clear()
        t2.Clear()
        ' Selecting the first item chooses the query of index 0. This call and the two Clear calls
        ' are swallowed by lodeaval, and dg1_show then runs with s2 and s3 still unset.
        c1.SelectedItem = c1.Items(0)
        lodeaval = False

        dg1_show()
        ' Gives both grids alternating WhiteSmoke rows and black text in the records grid.
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        DataGridView2.AlternatingRowsDefaultCellStyle = altRowStyle
        DataGridView2.DefaultCellStyle.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Once the form is visible, focus goes to c1 and the records grid is emptied.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Me.ActiveControl = c1


            DataGridView2.DataSource = Nothing
        Catch ex As Exception

        End Try


        set_dg1_show()

    End Sub


    ''' <summary>
    ''' Entering one search box clears the other. The Clear raises that box's TextChanged, which
    ''' empties its filter piece and reloads, so the code and name filters do not stack.
    ''' </summary>
    Private Sub t1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter
        t2.Clear()
    End Sub
    Private Sub t2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Enter
        t1.Clear()
    End Sub


    ''' <summary>
    ''' Enter jumps to the first person and selects that row; the Try covers an empty list, where
    ''' Rows(0) throws. Left arrow moves to t2.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Left Then
            t2.Focus()


        End If
    End Sub
    ''' <summary>
    ''' Mirror of t1_KeyDown: Enter selects the first person and Right arrow moves back to t1.
    ''' </summary>
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Right Then

            t1.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Builds a LIKE filter on code_p from the typed text; e.g. "12" gives code_p like '%12%',
    ''' which matches 312 and 1205. Each keystroke reloads the whole list.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Trim(t1.Text) <> "" Then
            s2 = "    code_p  like '%" & Trim(t1.Text) & "%' "
        Else
            s2 = ""
        End If
        dg1_show()
    End Sub
    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged

        ' Same as t1 but on name_p, and the expression is passed through ClsFunction.toPersianSQL
        ' before it is stored.
        If Trim(t2.Text) <> "" Then
            s3 = ClsFunction.toPersianSQL("  name_p  like '%" & Trim(t2.Text) & "%' ")

        Else
            s3 = ""
        End If
        dg1_show()
    End Sub
    ''' <summary>
    ''' Starts a new record for the selected person whatever is selected in DataGridView2. It is
    ''' shared by F2, ToolStripButton6 and a double click on a person.
    ''' </summary>
    Private Sub reset_n()
        ' Returning while ToolStripButton6 is disabled keeps F2 and the double click under the
        ' same enabling as the toolbar button.
        If ToolStripButton6.Enabled = False Then
            Exit Sub
        End If
        If (DataGridView1.SelectedRows.Count() = 0) Or (DataGridView1.CurrentRow() Is Nothing) Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                         MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try


        Dim dtekh As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                              set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                              set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If

        ' Same eligibility check that ButtonX1 applies before a new record.
        If DateFunction.test_personelmotabar(Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString())) = False Then
            Exit Sub
        End If
        new_hokm = True
        ' An empty Tag and new_hokm set to True mark the dialog's record as new.
        F_Frm_Ev_Hokm_Kosor_moshakhasat.t5.Tag = ""
        F_Frm_Ev_Hokm_Kosor_moshakhasat.t1.Text = (Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()))

        F_Frm_Ev_Hokm_Kosor_moshakhasat.t2.Text = (Trim(DataGridView1.CurrentRow().Cells(2).Value.ToString()))
        If new_hokm = True Then

            row = DataGridView2.Rows.Count - 1
        Else
            row = DataGridView2.CurrentCell.RowIndex

        End If
        F_Frm_Ev_Hokm_Kosor_moshakhasat.ShowDialog()
        F_Frm_Ev_Hokm_Kosor_moshakhasat.Dispose()
    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        reset_n()

    End Sub

    ''' <summary>
    ''' Loads the selected person's records into DataGridView2 and fills the two unbound columns
    ''' from the salary rows.
    ''' </summary>
    Public Sub dg2_show()
        ' Without a selected person it returns silently and leaves the grid as it was.
        If (DataGridView1.SelectedRows.Count() = 0) Or (DataGridView1.CurrentCell() Is Nothing) Then
            Exit Sub
        End If
        Try
            ' Copies the codes itself, because KeyUp and c1_KeyDown call it without doing the copy
            ' first.
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try

        Dim dt As New DataTable
        ' Records are matched by code_p and all five codes and ordered by shomare ascending.
        dt = objDbfunctions.FunQry("SELECT shomare, date_sodor, date_ejra, date_atbar, sharh,olaviat_hokm FROM p_Ev_Hokm_Kosor_moshakhasat where code_p =N'" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by shomare", ClsFunction.DataType.DataTable)
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub

        End Try


        ' Columns 3, 4 and the sharh column are not mapped here; the loop below fills 3 and 4.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.Columns(0).DataPropertyName = "shomare"
        DataGridView2.Columns(1).DataPropertyName = "date_sodor"
        DataGridView2.Columns(2).DataPropertyName = "date_ejra"
        DataGridView2.Columns(5).DataPropertyName = "date_atbar"
        DataGridView2.Columns(6).DataPropertyName = "olaviat_hokm"
        DataGridView2.DataSource = dt

        ' For each record, cells 3 and 4 take noe_estekhdam and name_shogl from the salary row
        ' whose olaviat equals that record's olaviat_hokm in cell 6; e.g. "3" queries olaviat='3'.
        ' With no match, both cells stay empty.
        If DataGridView1.Rows.Count > 0 And DataGridView2.Rows.Count > 0 And DataGridView1.SelectedRows.Count = 1 Then
            For i = 0 To DataGridView2.Rows.Count - 1
                Dim dt2 As DataTable = objDbfunctions.FunQry(" select noe_estekhdam,name_shogl from p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "' and olaviat='" & Val(DataGridView2.Rows(i).Cells(6).Value.ToString()) & "'  and  noe_hokm='حقوق'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    DataGridView2.Rows(i).Cells(3).Value = Trim(dt2.Rows(0)(0).ToString())
                    DataGridView2.Rows(i).Cells(4).Value = Trim(dt2.Rows(0)(1).ToString())
                End If


            Next
        End If
        Try

            ' Clearing the current cell leaves no record selected, which ButtonX1 reads as add
            ' rather than edit.
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After a click on a selected row, copies its codes, confirms the person still exists and
    ''' loads the records.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If (DataGridView1.SelectedRows.Count < 1) Then
            Exit Sub
        End If
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try


        Dim dtekh As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                              set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                              set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If


        dg2_show()
    End Sub

    ''' <summary>
    ''' Up, Down and Enter reload the records for the row the keyboard lands on, and Right arrow
    ''' returns focus to t1.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            dg2_show()
        End If
        If e.KeyCode = Keys.Right Then
            Try

            Catch ex As Exception

            End Try
            Try

            Catch ex As Exception

            End Try
            t1.Focus()

        End If

    End Sub

    Private Sub delete()

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub

    ''' <summary>
    ''' After sorting, the selection is dropped, the records grid emptied, and cells 3 and 4
    ''' rewritten with the same highest-shomare lookup dg1_show uses, through the form-level dt.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try


        DataGridView2.DataSource = Nothing


        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                dt = objDbfunctions.FunQry("SELECT top 1 shomare,date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where code_p='" & Trim(DataGridView1.Rows(i).Cells(1).Value.ToString()) & "'    and code_a='" & _
                                             set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                             set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by shomare  DESC ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    DataGridView1.Rows(i).Cells(3).Value = Trim(dt.Rows(0)(0).ToString())
                    DataGridView1.Rows(i).Cells(4).Value = Trim(dt.Rows(0)(1).ToString())
                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Double click runs the same person checks as a click, then reset_n to start a new record.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If (DataGridView1.SelectedRows.Count < 1) Then
            Exit Sub
        End If
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try


        Dim dtekh As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                              set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                              set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If

        reset_n()
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If (DataGridView1.SelectedRows.Count < 1) Then
            Exit Sub
        End If


    End Sub


    ''' <summary>
    ''' After sorting the records, cells 3 and 4 are refilled from the person's salary row with the
    ''' highest olaviat. The same pair is written into every record row, whereas dg2_show matches
    ''' each record's olaviat_hokm.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        If DataGridView1.Rows.Count > 0 And DataGridView2.Rows.Count > 0 And DataGridView1.SelectedRows.Count = 1 Then
            dt = objDbfunctions.FunQry(" select noe_estekhdam,name_shogl from p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                   set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                   set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  noe_hokm='حقوق' and olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                 set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                 set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                For i = 0 To DataGridView2.Rows.Count - 1

                    If dt.Rows.Count > 0 Then
                        DataGridView2.Rows(i).Cells(3).Value = Trim(dt.Rows(0)(0).ToString())
                        DataGridView2.Rows(i).Cells(4).Value = Trim(dt.Rows(0)(1).ToString())
                    End If


                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switching between the two list modes reloads the list.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        dg1_show()

        set_dg1_show()
    End Sub


    ''' <summary>
    ''' Enter moves to the first person, selects it and loads that person's records; the Try covers
    ''' an empty list.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
                dg2_show()
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Repeats the CellClick checks on mouse release, so one click can run them and dg2_show twice.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If (DataGridView1.SelectedRows.Count < 1) Then
            Exit Sub
        End If
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow().Cells(6).Value.ToString())
            set_data.code_sh = Trim(DataGridView1.CurrentRow().Cells(7).Value.ToString())
            set_data.code_b = Trim(DataGridView1.CurrentRow().Cells(8).Value.ToString())
            set_data.code_da = Trim(DataGridView1.CurrentRow().Cells(9).Value.ToString())
            set_data.code_dy = Trim(DataGridView1.CurrentRow().Cells(10).Value.ToString())
            set_data.setSalmali(DateSalentekhabi)
        Catch Ex As Exception

        End Try


        Dim dtekh As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & Trim(DataGridView1.CurrentRow().Cells(1).Value.ToString()) & "'   and code_a='" & _
                                              set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                              set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dtekh.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If

        dg2_show()

    End Sub

    Private Sub TDeh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDeh.TextChanged

    End Sub

    ''' <summary>
    ''' Exports, for every unit and every code_a, the records with the latest date_sodor per code_p,
    ''' code_da and code_dy. Each record gives one row per item in p_Ev_kosorat_hokm_kosor, and the
    ''' left join keeps records with no items, with empty item columns.
    ''' </summary>
    Private Sub حکمکسوراتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمکسوراتToolStripMenuItem.Click
        Dim dt As New DataTable


        Dim dt2 As New DataTable
        Dim qry As String = ""
        qry += " SELECT      a.code_p as 'کد پرسنل',"
        qry += "                           (SELECT        name_p + ' ' + family_p AS Expr1"
        qry += "                           FROM            dbo.p_etlate_persnel"
        ' The name is found by code_p, code_da and code_dy only. The aliases become the column
        ' headers of the exported sheet.
        qry += "                            WHERE        (a.code_p = code_p)AND (a.code_da = code_da) AND (a.code_dy = code_dy)) AS 'نام پرسنل', a.date_sodor AS 'تاریخ صدور', a.date_ejra AS 'تاریخ اجرا', a.date_atbar AS 'تاریخ اعتبار', a.sharh AS 'شرح',  a.sh_hokm AS 'شماره حکم', "
        qry += "                     dbo.p_Ev_kosorat_hokm_kosor.name_kosorat AS 'نام کسورات', dbo.p_Ev_kosorat_hokm_kosor.mablag AS 'مبلغ'"
        qry += " FROM            dbo.p_Ev_Hokm_Kosor_moshakhasat AS a LEFT OUTER JOIN"
        ' Items are joined on code_da, code_dy, shomare and code_p, so items of other records of
        ' the same person do not attach.
        qry += "                       dbo.p_Ev_kosorat_hokm_kosor ON a.code_da = dbo.p_Ev_kosorat_hokm_kosor.code_da AND a.code_dy = dbo.p_Ev_kosorat_hokm_kosor.code_dy AND a.shomare = dbo.p_Ev_kosorat_hokm_kosor.shomare AND "
        qry += "               a.code_p = dbo.p_Ev_kosorat_hokm_kosor.code_p"
        qry += " WHERE        (a.date_sodor IN"
        qry += "                    (SELECT        MAX(date_sodor) AS Expr1"
        qry += "                    FROM            dbo.p_Ev_Hokm_Kosor_moshakhasat"
        qry += "                  WHERE        (a.code_p = code_p) AND (a.code_da = code_da) AND (a.code_dy = code_dy)))"
        ' Sorted by person and then item name, so a record's items sit together in the sheet.
        qry += "  ORDER BY a.code_p, dbo.p_Ev_kosorat_hokm_kosor.name_kosorat"
        dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)

        ClsFunction.ExportToExcelDt(dt, "")
    End Sub

    ''' <summary>
    ''' Same export as the previous menu item, but joining the items in p_Ev_taahodat_hokm_kosor on
    ''' the same four columns.
    ''' </summary>
    Private Sub حکمتعهداتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمتعهداتToolStripMenuItem.Click
        Dim dt As New DataTable


        Dim dt2 As New DataTable
        Dim qry As String = ""
        qry += " SELECT      a.code_p as 'کد پرسنل',"
        qry += "                           (SELECT        name_p + ' ' + family_p AS Expr1"
        qry += "                           FROM            dbo.p_etlate_persnel"
        qry += "                            WHERE        (a.code_p = code_p)AND (a.code_da = code_da) AND (a.code_dy = code_dy)) AS 'نام پرسنل', a.date_sodor AS 'تاریخ صدور', a.date_ejra AS 'تاریخ اجرا', a.date_atbar AS 'تاریخ اعتبار', a.sharh AS 'شرح',  a.sh_hokm AS 'شماره حکم', "
        qry += "                     dbo.p_Ev_taahodat_hokm_kosor.name_taahodat AS 'نام تعهدات', dbo.p_Ev_taahodat_hokm_kosor.mablag AS 'مبلغ'"
        qry += " FROM            dbo.p_Ev_Hokm_Kosor_moshakhasat AS a LEFT OUTER JOIN "
        qry += "                       dbo.p_Ev_taahodat_hokm_kosor ON a.code_da = dbo.p_Ev_taahodat_hokm_kosor.code_da AND a.code_dy = dbo.p_Ev_taahodat_hokm_kosor.code_dy AND a.shomare = dbo.p_Ev_taahodat_hokm_kosor.shomare AND "
        qry += "               a.code_p = dbo.p_Ev_taahodat_hokm_kosor.code_p "
        qry += " WHERE        (a.date_sodor IN "
        qry += "                    (SELECT        MAX(date_sodor) AS Expr1 "
        qry += "                    FROM            dbo.p_Ev_Hokm_Kosor_moshakhasat "
        qry += "                  WHERE        (a.code_p = code_p) AND (a.code_da = code_da) AND (a.code_dy = code_dy))) "
        ' Sorted by person and then name_taahodat, mirroring the other export.
        qry += "  ORDER BY a.code_p, dbo.p_Ev_taahodat_hokm_kosor.name_taahodat "

        dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)

        ClsFunction.ExportToExcelDt(dt, "")
    End Sub
End Class
