Partial Class Form_sanad_ha1a
    ''' <summary>
    ''' Date check for a voucher, as Form_soratvazyat.chek_date does for its sheets: the date must be a
    ''' valid Shamsi date inside the open fiscal year; when samat.ControlDateSanad is set it must not be
    ''' before the previous voucher nor after the next one; a date after today asks for confirmation.
    ''' </summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        Return SanadDateCheck.Check(date_s, "sanad1", TextBox1.Text, TextBox2, TestControlDate())
    End Function
End Class

''' <summary>Shared body of the voucher forms' chek_date (Form_sanad_ha1a, Form_sanad_ha1Del).</summary>
Friend Module SanadDateCheck
    Private Function Scalar(ByVal sql As String, ByVal codeS As Object) As String
        Using cmd As New System.Data.SqlClient.SqlCommand(sql & " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
            cmd.Parameters.AddWithValue("@code_s", codeS)
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
            Dim r As Object = cmd.ExecuteScalar()
            Return If(r Is Nothing OrElse IsDBNull(r), "", r.ToString.Trim)
        End Using
    End Function

    ''' <summary>Next free sheet/voucher number (max(code_s)+1) of a header table in the open fiscal year.</summary>
    Function MaxCode(ByVal table As String) As Integer
        Return CInt(Val(Scalar("select max(code_s) from " & table & " where salmali=@salmali and", 0))) + 1
    End Function

    Private Sub Fail(ByVal text As String, ByVal box As TextBox)
        Pmsgbox.ShowMessage(1, text, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If box IsNot Nothing Then box.SelectAll()
    End Sub

    Function Check(ByVal date_s As String, ByVal table As String, ByVal codeText As String, ByVal box As TextBox, ByVal controlOrder As Boolean) As Boolean
        date_s = Trim(date_s)
        If Not IsDate(set_data.SFrm_salmali.ShamsiToMiladi(date_s)) Then
            Fail("لطفا تاریخ را صحیح وارد نمایید", box) : Return False
        End If
        Dim shoro As String = Scalar("select shoro from sal_mali where code=@salmali and", 0)
        Dim payan As String = Scalar("select payan from sal_mali where code=@salmali and", 0)
        If shoro <> "" AndAlso (date_s < shoro Or date_s > payan) Then
            Fail("تاریخ مورد نظر در محدوده زمانی سال مالی نیست", box) : Return False
        End If
        If controlOrder Then
            Dim codeS As Integer = CInt(Val(codeText))
            Dim prev As String = If(Trim(codeText) = "",
                Scalar("select max(date_s) from " & table & " where salmali=@salmali and", 0),
                Scalar("select max(date_s) from " & table & " where code_s<@code_s and salmali=@salmali and", codeS))
            If prev <> "" AndAlso date_s < prev Then
                Fail("تاریخ مورد نظر از سند قبلی کوچکتر می باشد", box) : Return False
            End If
            If Trim(codeText) <> "" Then
                Dim nxt As String = Scalar("select min(date_s) from " & table & " where code_s>@code_s and salmali=@salmali and", codeS)
                If nxt <> "" AndAlso date_s > nxt Then
                    Fail("تاریخ مورد نظر از سند بعدی بزرگتر می باشد", box) : Return False
                End If
            End If
        End If
        If set_data.SFrm_salmali.ShamsiToMiladi(date_s) > set_data.SFrm_salmali.ShamsiToMiladi(RTrim(date_roze)) Then
            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Return False
        End If
        Return True
    End Function
End Module
