' Removes a stored salary calculation for one month: the employment code comes from t1, the year
' from t3, and the month is c1.SelectedIndex + 1. The edit toolbar button calls edite. It first
' runs a chain of guards: the form is open for another user, a later month is already calculated,
' a voucher exists, a tax payment is recorded, or the grid is empty. Only then does it ask for
' confirmation. It resets the monthly input rows and deletes the matching calculation rows,
' narrowed either by grid codes or by a user-level filter depending on set_narmafzar.NoeMali.
' Finally it calls set_sabt and re-marks grid column 11 from what remains.
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every guard ends with Exit Sub, so nothing is changed unless all checks pass and the user
    ''' answers Yes. The month number used throughout is c1.SelectedIndex + 1, so index 0 gives
    ''' month 1.
    ''' </summary>
    Private Sub edite()
        Dim code_est, smat, ghor, Filter As String
        ' Val returns 0 for empty or non-numeric text, so blank or non-numeric input in t1 or t3
        ' is rejected before any query runs.
        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Looks for a FrmFlagShow row for this form name and the same branch codes held by a
        ' different CodeKarbar. If one exists, that user's NameKarbar is shown and the edit stops,
        ' so two users do not remove the same month at once.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim() & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t1.Text) & "/" & Val(t3.Text) & "/" & Trim((c1.SelectedIndex + 1)).ToString & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '********************************************************
        'بررسی محاسبه حقوق ماه بعد
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & CStr(Val(t1.Text)) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  sabt='1' AND((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val((c1.SelectedIndex + 1)).ToString & "')or sal_jari>'" & Val(t3.Text) & "') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        '**********************************************************
        If Not set_narmafzar.NoeMali = 0 Then
            ' smat is the noe_atf key looked up in sanad2. It joins the shr_ prefix, the year,
            ' set_mah of the month and t1 with underscores.
            smat = Trim("shr_" & Trim(t3.Text) & "_" & (DateFunction.set_mah(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text))
            '****************************************************************
            ghor = Trim("sph_" & Trim(t3.Text) & "_" & (DateFunction.set_mah(c1.SelectedIndex + 1)).ToString)
            '****************************************************************
            'بررسی سند از قبل موجود 
            If Not TDeh.Text = "" Then
                dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(smat, "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("select DISTINCT  noe_atf,(select name_dy from dehyari where a.code_dy=code_dy and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_a=code_a) as n  from sanad2 as a where noe_atf = '" & Replace(smat, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
                    Dim bblog As String = ""
                    ' Joins the names with " , " so a single message lists every branch that
                    ' already has the voucher.
                    For i1 As Integer = 0 To dt.Rows.Count - 1
                        If i1 = 0 Then
                            bblog = dt.Rows(i1).Item(1).ToString.Trim
                        Else
                            bblog = bblog & " , " & dt.Rows(i1).Item(1).ToString.Trim
                        End If
                    Next
                    If Not bblog = "" Then
                        Pmsgbox.ShowMessage(1, "برای دهیاری " & bblog & " سند حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
            End If
            '**************************************************************** 
            If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        '**************************************************************** 
        dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & Replace(Trim(t3.Text), "'", "''") & "' and  mah='" & Trim((c1.SelectedIndex + 1)).ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        '**************************************************************** 

        Dim dtuser As New DataTable
        ' The loops below start at index 1 and never use row 0, so fewer than two rows leaves
        ' nothing to remove.
        If DataGridView1.Rows.Count < 2 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        code_est = ""
        ' Outside NoeMali = 3, the statements are limited to the code_p values in grid column 9.
        ' For rows holding 12 and 15 the clause becomes and code_p in ('12','15'); quotes are
        ' doubled so an apostrophe stays inside its literal.
        If Not set_narmafzar.NoeMali = 3 Then
            For i As Integer = 1 To DataGridView1.Rows.Count - 1

                If i = 1 Then
                    code_est = "'" & Replace(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), "'", "''") & "'"
                Else
                    code_est = code_est & "," & "'" & Replace(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), "'", "''") & "'"
                End If
            Next
            If Not code_est = "" Then
                code_est = "  and code_p in (" & code_est & ") "
            End If
        End If
        ' Confirmation comes after every guard, so answering No leaves the database untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید محاسبه حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Filter = ""
        ' The user's highest positive Sath sets the filter's reach: 5 restricts by code_dy, 4 by
        ' code_da, 3 by code_b, 2 by code_sh and 1 by code_a. Each restriction is a correlated
        ' subquery on UserD.
        dtuser = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
        If dtuser.Rows.Count > 0 Then
            If Val(dtuser.Rows(0).Item(0).ToString) = 5 Then
                Filter = Filter & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b and p_Ev_Etelaate_Mahane.code_da=code_da and p_Ev_Etelaate_Mahane.code_dy=code_dy  ) "
            End If
            If Val(dtuser.Rows(0).Item(0).ToString) = 4 Then
                Filter = Filter & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b and p_Ev_Etelaate_Mahane.code_da=code_da   ) "
            End If
            If Val(dtuser.Rows(0).Item(0).ToString) = 3 Then
                Filter = Filter & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b    ) "
            End If
            If Val(dtuser.Rows(0).Item(0).ToString) = 2 Then
                Filter = Filter & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh   ) "
            End If
            If Val(dtuser.Rows(0).Item(0).ToString) = 1 Then
                Filter = Filter & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a   ) "
            End If
        End If


        ' A filled TDeh replaces the level filter with this branch's own codes.
        If Not TDeh.Text.Trim = "" Then
            Filter = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If
        ' Filter survives only when NoeMali is 3, and code_est is built only when it is not 3. So
        ' exactly one of the two narrows the statements below.
        If Not set_narmafzar.NoeMali = 3 Then
            Filter = ""
        End If
        ' Resets sabt and olaviatM to '0' on the monthly input rows instead of deleting them, so
        ' the entered data stays.
        objDbfunctions.FunQry(" update p_Ev_Etelaate_Mahane set  sabt='0',olaviatM='0' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Filter & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " " & code_est, ClsFunction.DataType.DataTable)

        ' Must run before the p_M_Mohasebe_Hogog delete below, because its subquery finds the
        ' code_p values through those header rows. If the order were reversed, the subquery would
        ' return nothing and these rows would stay.
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & set_data.code_a & "'   " & Filter & "   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  and code_p in(select code_p from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a   and p_M_Mohasebe_Hogog_Mohasebe.code_sh=code_sh and p_M_Mohasebe_Hogog_Mohasebe.code_b=code_b and p_M_Mohasebe_Hogog_Mohasebe.code_da=code_da and p_M_Mohasebe_Hogog_Mohasebe.code_dy=code_dy   " & Filter & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & ") " & code_est, ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Filter & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  " & code_est, ClsFunction.DataType.DataTable)
        ' Rows here are matched on sal_moaser and mah_moaser rather than sal_jari and mah_jari.
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Filter & "   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " " & code_est, ClsFunction.DataType.DataTable)
        ' This delete is narrowed by employment code, year, month and Filter, without code_est.
        objDbfunctions.FunQry(" delete from P_Mashmol where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Filter & "   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_a='" & set_data.code_a & "'   " & Filter & "   ", ClsFunction.DataType.DataTable)

        set_sabt()
        Me.ActiveControl = (Me.DataGridView1)
        Try
            rdif = -1
        Catch ex As Exception
        End Try
        ' Re-reads the remaining p_M_Mohasebe_Hogog rows for this code and month. Column 11 of
        ' each grid row from index 1 is set to True when its column 9 code_p still has a row,
        ' otherwise False. Exceptions here are swallowed, so the removal already done is not
        ' reported as failed.
        Try
            If DataGridView1.Rows.Count > 0 And DataGridView1.Columns.Count > 3 Then
                Dim h2 As New DataTable
                h2 = objDbfunctions.FunQry("select code_p from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)
                For i As Integer = 1 To DataGridView1.Rows.Count - 1
                    h2.DefaultView.RowFilter = "  code_p='" & Trim(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' "
                    If h2.DefaultView.Count > 0 Then
                        DataGridView1.Rows(i).Cells(11).Value = True
                    Else
                        DataGridView1.Rows(i).Cells(11).Value = False

                    End If

                Next
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The edit toolbar button starts the removal in edite.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edite()
    End Sub
    ''' <summary>
    ''' Builds first-day and last-day date strings for the chosen month: months 1 to 6 end on 31,
    ''' month 12 on 29, and the rest on 30. With t3 = 1401 and month 7, ghor is 1401/, then
    ''' set_mah's result for 7, then /30.
    ''' </summary>
    Public Sub set_sabt()
        Dim ghor As String
        Dim moaser As String
        Dim smat As String
        smat = Trim(Val(t3.Text).ToString)
        moaser = Trim(smat & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/01")
        ' The month is compared as text against numbers, so VB converts it back to a number. "10"
        ' is therefore treated as 10, not ordered as text, and falls into Case Else.
        Select Case (c1.SelectedIndex + 1).ToString
            Case Is < 7 : ghor = Trim(Val(t3.Text).ToString & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/31")
            Case 12 : ghor = Trim(Val(t3.Text).ToString & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/29")
            Case Else : ghor = Trim(Val(t3.Text).ToString & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString)) & "/30")
        End Select
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entering t6 clears t7, and entering t7 clears t6, so after the user moves between them only
    ''' one of the two holds a value.
    ''' </summary>
    Private Sub t6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.Enter
        t7.Clear()
    End Sub
    Private Sub t7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.Enter
        t6.Clear()
    End Sub
End Class
