' Form that prepares insurance output for every registered set of five codes (code_a, code_sh,
' code_b, code_da, code_dy) the current user may reach. Load copies the codes from set_data into
' the form's fields, and FormClosing writes them back. Shown picks a default year and month from
' dRemoteDate and fills the workshop boxes. disketdeh temporarily overwrites set_data's codes for
' each permitted row and calls TahyeaDisket, then restores them and rebuilds the summary table for
' the restored codes.
Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    Private Sub G_Frm_M_ListBime1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form's own copies of the codes are pushed back into set_data, then setSalmali is
        ' called again with DateSalentekhabi so set_data matches the codes being left in place.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub
    Private Sub G_Frm_M_ListBime1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CheckBox2.Checked = False
        Me.CheckBox1.Checked = False
        ' The codes are copied from set_data so that FormClosing can later restore them into
        ' set_data.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        Me.te1.Clear()
        te2.Clear()
        Me.TDeh.Clear()
        Me.TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        Me.Combobox_fensaro1.SelectedIndex = 0

        ' ChAll, Combobox_fensaro1 and LabelX2 are shown only when NoeMali is 3 and are hidden for
        ' any other value. ChAll is unchecked in both cases.
        If set_narmafzar.NoeMali = 3 Then
            Me.ChAll.Visible = True
            Me.Combobox_fensaro1.Visible = True
            Me.LabelX2.Visible = True
        Else
            Me.ChAll.Visible = False
            Me.Combobox_fensaro1.Visible = False
            Me.LabelX2.Visible = False
        End If
        Me.ChAll.Checked = False
    End Sub

    Private Sub G_Frm_M_ListBime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.TextboxX_fensaroAll1.Clear()
        Me.TextboxX_fensaroAll2.Clear()
        ' t1 takes the first four characters of the converted date. c1 takes characters 6–7 as the
        ' month, minus one for its zero-based index. For a string shaped yyyy/mm/dd with month 07,
        ' Val gives 7 and the selected index is 6.
        Me.t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        Me.c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        Try
            ' Any error while clearing Bime1 is ignored, so the screen still opens.
            DataSetBime.Tables("Bime1").Clear()
        Catch ex As Exception
        End Try
        Dim myData3 As New DataTable
        myData3 = objDbfunctions.FunQry("SELECT shomare_kargah,name_kargah,code_kargah  from p_kargah_show  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by code_kargah", ClsFunction.DataType.DataTable)
        ' The workshop boxes and code_karkah are filled only when exactly one workshop matches the
        ' codes. With zero or several matches the boxes stay empty and code_karkah keeps its
        ' earlier value.
        If myData3.Rows.Count = 1 Then
            Me.TextboxX_fensaroAll1.Text = Trim(myData3.Rows(0).Item(0).ToString)
            Me.TextboxX_fensaroAll2.Text = Trim(myData3.Rows(0).Item(1).ToString)
            code_karkah = Trim(myData3.Rows(0).Item(2).ToString)

        End If

        Me.t1.Focus()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.te1.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            Me.c1.Focus()
        End If

    End Sub

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.TextboxX_fensaroAll1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs TahyeaDisket once for each registered row the user may see, reports any rows that
    ''' failed, then puts back the original codes.
    ''' </summary>
    Private Sub disketdeh()
        Dim myData As New DataTable
        Dim shart As String = ""
        Dim sath As New DataTable
        ' Takes the user's highest level above '0'. If no row comes back, shart stays empty and
        ' every row with sabt = 1 is processed.
        sath = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
        If sath.Rows.Count > 0 Then
            ' Each level from 1 to 5 restricts one deeper code to those listed for the user in
            ' UserD. For example, level 3 keeps only rows whose code_b appears for that user under
            ' the same code_a and code_sh. Any other level leaves no restriction.
            If Val(sath.Rows(0).Item(0).ToString) = 5 Then
                shart = " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy  ) "
            End If
            If Val(sath.Rows(0).Item(0).ToString) = 4 Then
                shart = " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da   ) "
            End If
            If Val(sath.Rows(0).Item(0).ToString) = 3 Then
                shart = " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b    ) "
            End If
            If Val(sath.Rows(0).Item(0).ToString) = 2 Then
                shart = " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh   ) "
            End If
            If Val(sath.Rows(0).Item(0).ToString) = 1 Then
                shart = " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a   ) "
            End If

        End If

        Dim mydata2 As New DataTable
        mydata2 = objDbfunctions.FunQry("SELECT        code_a, code_sh, code_b, code_da, code_dy,name_dy FROM            dehyari as a  WHERE        (sabt = 1) " & shart, ClsFunction.DataType.DataTable)
        ' The current codes are saved because the loop overwrites set_data for each row.
        Dim code_a1, code_sh1, code_b1, code_da1, code_dy1 As String
        code_a1 = set_data.code_a
        code_sh1 = set_data.code_sh
        code_b1 = set_data.code_b
        code_da1 = set_data.code_da
        code_dy1 = set_data.code_dy

        If mydata2.Rows.Count > 0 Then
            ' tahiyeNamedy is emptied before the loop. Whatever it holds afterwards is shown as
            ' the list of rows that failed.
            tahiyeNamedy = ""
            For k As Integer = 0 To mydata2.Rows.Count - 1
                set_data.code_a = mydata2.Rows(k).Item(0).ToString.Trim
                set_data.code_sh = mydata2.Rows(k).Item(1).ToString.Trim
                set_data.code_b = mydata2.Rows(k).Item(2).ToString.Trim
                set_data.code_da = mydata2.Rows(k).Item(3).ToString.Trim
                set_data.code_dy = mydata2.Rows(k).Item(4).ToString.Trim
                ' Before this call, set_data holds the codes of row k. The row's name column is
                ' passed along with False.
                TahyeaDisket(False, mydata2.Rows(k).Item(5).ToString.Trim)
            Next
        End If

        ' An empty tahiyeNamedy gives the information message. Otherwise the error message names
        ' the failed rows.
        If tahiyeNamedy = "" Then
            Pmsgbox.ShowMessage(1, "تهیه دیسکت بیمه انجام شد", "پیغام ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else

            Pmsgbox.ShowMessage(1, "تهیه دیسکت بیمه برای دهیاری های " & tahiyeNamedy & " انجام نشد ", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' The codes are restored before the rebuild below, so the rebuild targets the codes the
        ' form started with and not the last row of the loop.
        tahiyeNamedy = ""
        set_data.code_a = code_a1
        set_data.code_sh = code_sh1
        set_data.code_b = code_b1
        set_data.code_da = code_da1
        set_data.code_dy = code_dy1
        set_data.setSalmali(DateSalentekhabi)

        Try
            ' The summary table's rows of the current administration are emptied and refilled. Any
            ' error in either statement is swallowed, so the screen carries on whether or not the
            ' rebuild finished.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' The function receives code_da, code_dy, 0, the year typed in t1 and the month from
            ' c1. For example, index 6 is sent as month 7.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & (0) & "," & Val(t1.Text) & " ," & (Val(c1.SelectedIndex + 1)) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try

    End Sub
End Class
