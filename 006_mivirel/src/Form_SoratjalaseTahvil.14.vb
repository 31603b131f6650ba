' Pressing F1 in t6 opens an account picker with the shared calriro.set_data fields cleared. If
' the picker returns a code_g above zero, t6 shows the chosen code and name, and the returned
' codes are copied into the form's fields.
Option Strict Off
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

#Region "انتخاب حساب تفصیلی"

    Private Sub t6_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        Dim x As calriro.Form_entakhab_hasab_asli_vabaste12
        If e.KeyCode = Keys.F1 Then
            x = New calriro.Form_entakhab_hasab_asli_vabaste12
            ' The picker reports back only through these shared fields, so they are emptied first
            ' and no earlier pick's values can look like a new one.
            calriro.set_data.sa = ""
            calriro.set_data.id_salmali = codesalmali
            calriro.set_data.date_roze = RTrim(Form_main.data1)
            calriro.set_data.code_h = ""
            calriro.set_data.name_h = ""
            calriro.set_data.code_v = ""
            calriro.set_data.name_v = ""
            calriro.set_data.code_g = 0
            calriro.set_data.code_k = 0
            calriro.set_data.code_m = 0
            calriro.set_data.code_t1 = 0
            calriro.set_data.code_t2 = 0
            calriro.set_data.code_v1 = 0
            calriro.set_data.code_v2 = 0
            calriro.set_data.code_a = 0
            calriro.set_data.code_da = 0
            calriro.set_data.code_dy = 0
            calriro.set_data.code_sh = 0
            calriro.set_data.code_b = 0

            x.noe = 101
            x.ShowDialog()

            ' code_g was set to 0 before the dialog, so a value above zero means a pick was made;
            ' otherwise t6 and the form's fields keep their previous values.
            If calriro.set_data.code_g > 0 Then
                t6.Text = calriro.set_data.code_h + " _ " + calriro.set_data.name_h
                g2 = calriro.set_data.code_g
                k2 = calriro.set_data.code_k
                m2 = calriro.set_data.code_m
                t12 = calriro.set_data.code_t1
                t22 = calriro.set_data.code_t2
                v12 = calriro.set_data.code_v1
                v22 = calriro.set_data.code_v2
                m12 = calriro.set_data.code_m1
                m22 = calriro.set_data.code_m2
                m32 = calriro.set_data.code_m3
            End If

            ' These shared fields are cleared after the copy, so this pick's values don't carry
            ' into the next read of calriro.set_data.
            calriro.set_data.code_h = ""
            calriro.set_data.name_h = ""
            calriro.set_data.code_v = ""
            calriro.set_data.name_v = ""
            calriro.set_data.code_g = 0
            calriro.set_data.code_k = 0
            calriro.set_data.code_m = 0
            calriro.set_data.code_t1 = 0
            calriro.set_data.code_t2 = 0
            calriro.set_data.code_v1 = 0
            calriro.set_data.code_v2 = 0
            x.noe = 0
            x.Dispose()
        End If

    End Sub

#End Region

End Class
