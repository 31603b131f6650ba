' Load clears and refills this company's rows in p_M_Mohasebe_HogogShowKoliFuShow, then loads
' dtmab, dtmabp, dteidiA, dtp_M_Mamoriyat and dts, filtering on set_data codes and on values read
' from M_Frm_As_Pardakht_Hogog1A. WinForms raises Load before Shown, so these tables are filled
' before Shown styles both grids and calls dg1_show and dg2_show. Shown then locks or unlocks the
' edit buttons and DataGridView2 columns 3 to 7 from t3. Arrow-key handlers move focus between the
' t3/t4 and t5/t6 pairs.
Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll

    Private Sub M_Frm_As_Pardakht_Hogog_Per1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The current company's rows of the table are emptied, so every open of this screen
        ' rebuilds them. This must run before the insert and before dtmab reads it back.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' When c3 is at index 0, the function gets Val(t6.Text) and the zero-based c1 index plus
        ' one, so index 2 passes 3. Any other c3 index takes the branch below.
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                          " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & _
                          "','" & set_data.code_dy & "'   ," & 0 & "," & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ," & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ) where " & _
                          " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            ' Passes zero for the last three function arguments. The inserted rows are still
            ' limited to the current set_data codes.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                          " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & _
                          "','" & set_data.code_dy & "'   ," & 0 & "," & 0 & " ," & 0 & " ) where " & _
                          " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        '---
        dtmab = objDbfunctions.FunQry("select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_HogogShowKoliFuShow  where " & _
                          " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & _
                          set_data.code_dy & "'   and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & _
                   Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & "'  ", ClsFunction.DataType.DataTable)

        ' Uses the same company codes and t6/c1 values, but this table's columns are named sal and
        ' mah.
        dtmabp = objDbfunctions.FunQry("select * from  p_As_Pardakht_Hogog_show   where " & _
                          " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
                          "and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & _
                            Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & "'  ", ClsFunction.DataType.DataTable)
        ' Gives one row per code_p and company codes, with an unnamed sum of Maliayat. Only Ids
        ' whose EydiSarbarg row has the same t6/c1 values and sabt = '1' are counted.
        dteidiA = objDbfunctions.FunQry("select sum(Maliayat),code_p,code_a,code_sh,code_b,code_da,code_dy" & _
                             "  from p_M_Mohasebe_Eydi  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                            "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & _
                            "'       and  Id In (select Id from p_M_Mohasebe_EydiSarbarg where " & _
                        "sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & "' and sabt ='1')" & _
                            "  group by code_p,code_a,code_sh,code_b,code_da,code_dy  ", ClsFunction.DataType.DataTable)

        ' Unlike the queries above, this one has no set_data filter, so it sums across every
        ' code_a value. In SQL, the three-column sum for a row is NULL if any of its three columns
        ' is NULL.
        dtp_M_Mamoriyat = objDbfunctions.FunQry("select sum(HazineSafar+MabBaBeytote+MabBedonBeytote),code_p   from p_M_Mamoriyat where " & _
                            "  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & _
                   Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  group by code_p    ", ClsFunction.DataType.DataTable)


        ' The LIKE pattern is 'shrEidi_', then the trimmed t6 text with quotes doubled, '_',
        ' set_mah of the c1 index plus one, and '_%'. Each '_' is a single-character wildcard in
        ' LIKE, so it also matches characters other than an underscore.
        dts = objDbfunctions.FunQry("select code_s from sanad2 where noe_atf like 'shrEidi_" & _
                  Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t6.Text), "'", "''") & "_" & _
                  set_mah(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1).ToString & "_%' ", ClsFunction.DataType.DataTable)
        ' s is emptied on every load, so nothing is carried over from an earlier open of the form.
        s = ""
    End Sub


    Private Sub Form_As_Pardakht_Hogog_Per_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' clik is reset before the grids are filled, so grid events raised during dg1_show and
        ' dg2_show see it as False.
        clik = False
        ' Both grids share one style object, so a change to it affects both.
        Dim style As New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView2.AlternatingRowsDefaultCellStyle = style
        dg1_show()
        dg2_show()

        ' Val returns 0 for empty or non-numeric text, so those cases fall into the editable
        ' branch. The column indexes require DataGridView2 to have at least eight columns after
        ' dg2_show.
        If Val(M_Frm_As_Pardakht_Hogog1A.t3.Text) > 0 Then
            ButtonX2.Enabled = False
            ButtonX3.Enabled = False
            ButtonX4.Enabled = False
            ButtonX5.Enabled = False
            DataGridView2.Columns(3).ReadOnly = True
            DataGridView2.Columns(4).ReadOnly = True
            DataGridView2.Columns(5).ReadOnly = True
            DataGridView2.Columns(6).ReadOnly = True
            DataGridView2.Columns(7).ReadOnly = True
        Else
            ButtonX2.Enabled = True
            ButtonX3.Enabled = True
            ButtonX4.Enabled = True
            ButtonX5.Enabled = True
            DataGridView2.Columns(3).ReadOnly = False
            DataGridView2.Columns(4).ReadOnly = False
            DataGridView2.Columns(5).ReadOnly = False
            DataGridView2.Columns(6).ReadOnly = False
            DataGridView2.Columns(7).ReadOnly = False
        End If
        TextboxX_fensaroAll2.Focus()
    End Sub

    ''' <summary>
    ''' Left and Right move focus between t3 and t4, and t5 and t6 below follow the same pattern.
    ''' Other keys are left to the control.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Left Then
            t4.Focus()
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Right Then
            t3.Focus()
        End If
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Left Then
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Right Then
            t5.Focus()
        End If
    End Sub

End Class
