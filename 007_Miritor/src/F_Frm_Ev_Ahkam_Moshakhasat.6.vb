' TextChanged handlers that reshape typed dates into a slashed pattern and fill name boxes by
' looking up the entered codes, plus a helper that yields the next priority number. Most lookups
' and max_olavit filter by the five set_data scope codes and share the form-level dt table, which
' each query overwrites.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    Private Sub t19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt6.TextChanged

        ' "//" is what the format yields for a value of zero, so text that reads as zero is
        ' cleared rather than kept as bare slashes.
        If Trim(tt6.Text) <> "//" And Trim(tt6.Text) <> "" Then
            ' Slashes are stripped, then the digits are reformatted, so 14020115 becomes
            ' 1402/01/15.
            tt6.Text = Format(Val(Replace(tt6.Text, "/", "")), "####/##/##")
            ' Moves the caret to the end so typing keeps appending after the text is rewritten.
            tt6.SelectionStart = Len(tt6.Text)
        Else
            tt6.Clear()
        End If

    End Sub

    Private Sub t20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt7.TextChanged

        If Trim(tt7.Text) <> "//" And Trim(tt7.Text) <> "" Then
            tt7.Text = Format(Val(Replace(tt7.Text, "/", "")), "####/##/##")
            tt7.SelectionStart = Len(tt7.Text)
        Else
            tt7.Clear()
        End If

    End Sub

    Private Sub t21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt8.TextChanged

        If Trim(tt8.Text) <> "//" And Trim(tt8.Text) <> "" Then
            tt8.Text = Format(Val(Replace(tt8.Text, "/", "")), "####/##/##")
            tt8.SelectionStart = Len(tt8.Text)
        Else
            tt8.Clear()
        End If

    End Sub

    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt2.TextChanged
        ' The code is compared through Val, so leading zeros or trailing text still match the
        ' numeric code.
        dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(tt2.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t7.Text = Trim(dt.Rows(0)(0).ToString)
        Else
            t7.Clear()
        End If

        ' The tdeh field and its label show only for codes other than 1 under NoeMali 3.
        If Val(tt2.Text) <> 1 And set_narmafzar.NoeMali = 3 Then
            LabelX22.Visible = True
            tdeh.Visible = True
        Else
            tdeh.Visible = False
            LabelX22.Visible = False
        End If
        ' Troz is emptied whenever the code changes.
        Troz.Clear()
    End Sub

    Private Sub t13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt3.TextChanged
        ' This code is matched as Unicode text with quotes doubled, and with no scope filter.
        dt = objDbfunctions.FunQry("SELECT name_shogl from p_shogl  where code_shogl = N'" & Replace(Trim(tt3.Text), "'", "''") & "'      ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t14.Text = Trim(dt.Rows(0)(0).ToString)
        Else
            t14.Clear()
        End If
    End Sub

    Private Sub t11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t11.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_mahal from p_mahal  where code_mahal = '" & Val(t11.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t12.Text = Trim(dt.Rows(0)(0).ToString)
        Else
            t12.Clear()
        End If
    End Sub

    Private Function max_olavit() As Integer
        ' An aggregate with no matching rows still returns one row holding NULL, which Val turns
        ' to 0, giving 1; a stored maximum of 4 gives 5.
        dt = objDbfunctions.FunQry("SELECT max(olaviat) FROM p_Ev_Ahkam_Moshakhasat where code_p='" & Replace(Trim(t1.Text), "'", "''") & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Return CInt(Val(dt.Rows(0)(0).ToString) + 1)
        Else
            Return 1
        End If
    End Function

End Class
