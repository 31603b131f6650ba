Imports System.Data.SqlClient

Partial Public Class Frm_tanzimatFensaro1

    ''' <summary>
    ''' Loads the product flags the start and this form store in shercat (each the UTF-8 bytes of
    ''' "1" or "0" encrypted under "123" and its column name; system_mali_shahrdari holds NoeMali)
    ''' into set_narmafzar and the check box c1, the chosen company's date_system into t3, and the
    ''' support and activation dates (saveTِDP, saveTDG) into set_data.
    ''' </summary>
    Public Sub dt_show()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_Sys(" select top 1 * from shercat order by id ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            set_narmafzar.NoeMali = CInt(Val(Flag(r, "system_mali_shahrdari")))
            set_narmafzar.dabirkhane = Flag(r, "system_dabirkhane") = "1"
            set_narmafzar.payrol = Flag(r, "system_payrol") = "1"
            set_narmafzar.system_daryaft = Flag(r, "system_daryaft") = "1"
            set_narmafzar.system_daramad = Flag(r, "system_daramad") = "1"
            set_narmafzar.system_InfoDeh = Flag(r, "system_InfoDeh") = "1"
            set_narmafzar.SystemB = Flag(r, "SystemB") = "1"
            set_narmafzar.SystemAV = Flag(r, "SystemAV") = "1"
            set_narmafzar.SystemPay = Flag(r, "SystemPay") = "1"
            set_narmafzar.SystemGT = Flag(r, "SystemGT") = "1"
            set_narmafzar.SystemKh = Flag(r, "SystemKh") = "1"
            ' A plain option: "1" when purchase requests carry the accounts their receipts post to
            ' (the warehouse's purchase-request item then opens Form_DarkhastKharid1).
            set_data.SabtDarkhatKharid = If(r.Table.Columns.Contains("SabtDarkhatKharid"), r("SabtDarkhatKharid").ToString.Trim, "")
            c1.Checked = set_narmafzar.system_daryaft
            set_data.DatePoshtibani = Flag(r, "TDP")
            ' saveTDG keeps the activation date's digits reversed ("1403/02/19" as "91200341").
            Dim g As Char() = Flag(r, "TDG").ToCharArray
            Array.Reverse(g)
            Dim d As String = New String(g)
            If d.Length = 8 Then d = d.Substring(0, 4) & "/" & d.Substring(4, 2) & "/" & d.Substring(6, 2)
            set_data.AllowUpgradesDate = d
        End If
        dt = objDbfunctions.FunQry_Sys(" select date_system from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then t3.Text = dt.Rows(0)(0).ToString.Trim
    End Sub

    ''' <summary>A stored flag decrypted; "" when the column is empty or missing.</summary>
    Private Function Flag(ByVal r As DataRow, ByVal column As String) As String
        If Not r.Table.Columns.Contains(column) OrElse IsDBNull(r(column)) Then Return ""
        Dim v As Object = r(column)
        Dim text As String = If(TypeOf v Is Byte(), System.Text.Encoding.UTF8.GetString(CType(v, Byte())), v.ToString)
        Return Encryptor.DecryptText(text.Trim(Chr(0)).Trim, "123" & column).Trim
    End Function

    ''' <summary>Stores the support end date the vendor's list gives (shercat.TDP).</summary>
    Public Sub saveTِDP(ByVal date_p As String)
        Save("TDP", date_p)
    End Sub

    ''' <summary>Stores the activation date as the start passes it, digits reversed (shercat.TDG).</summary>
    Public Sub saveTDG(ByVal date_g As String)
        Save("TDG", date_g)
    End Sub

    Private Sub Save(ByVal column As String, ByVal value As String)
        byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(value & "", "123" & column))
        Using c As New SqlConnection(set_data.con_Sys.ConnectionString)
            Try
                c.Open()
                Dim cmd As New SqlCommand(" update shercat set " & column & "=@v ", c)
                cmd.Parameters.AddWithValue("@v", byte_arry)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End Using
    End Sub
End Class
