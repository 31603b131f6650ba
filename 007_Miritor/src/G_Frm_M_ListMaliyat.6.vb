' Spells a whole amount out in Persian words. tabdel_harf reads TextBox5 and splits off its last
' three digits. It sends the rest, refilled with "000", to Adad and the last three digits to
' Three, then joins the two with " و " and adds " ریال". Adad cuts its number into three-digit
' groups, words each with Three and adds trillion, billion, million or thousand. Three on its own
' words any value from 0 to 999, and no method keeps state between calls.
Partial Public Class G_Frm_M_ListMaliyat
    Inherits System.Windows.Forms.Form

    Function Adad(ByVal Number As Double) As String

        Dim Lenght As Byte
        Dim I As Byte
        ' Slots 1 to 4 hold the trillion, billion, million and thousand groups; slot 0 is never
        ' filled.
        Dim Three_Dim() As Double = New Double(4) {0, 0, 0, 0, 0}
        ' Set once a group is written, so each later group gets " و " before it.
        Dim t As Boolean = False
        Dim Number_Text As String

        If Number = 0 Then
            Adad = "صفر"
        Else

            'تبدیل عدد به رشته
            Number_Text = Trim(Str(Number))

            Lenght = Len(Number_Text)

            'کنترل طول عدد (حداکثر 15 رقم)
            If Lenght > 15 Then
                Adad = "بسیار بزرگ"
            Else
                ' Left-pads to exactly 15 characters so each group sits at a fixed offset, e.g.
                ' 1250000 becomes 000000001250000.
                For I = 1 To 15 - Lenght
                    Number_Text = "0" & Number_Text
                Next

                'تبدیل عدد اصلی به عدد سه رقمی
                Try
                    For I = 1 To Int(Lenght / 3 + 0.99)
                        Three_Dim(4 - I + 1) = Val(Mid(Number_Text, 3 * (4 - I) + 1, 3))
                    Next

                Catch ex As Exception

                End Try

                t = False
                Number_Text = ""
                For I = 0 To 4
                    If Three_Dim(I) <> 0 Then
                        Select Case I - 1
                            Case 0
                                Number_Text = Number_Text & Three(Three_Dim(I)) & " تریلیون"
                                t = True
                            Case 1
                                Number_Text = Number_Text & IIf(t = True, " و ", "") & Three(Three_Dim(I)) & " میلیارد"
                                t = True
                            Case 2
                                Number_Text = Number_Text & IIf(t = True, " و ", "") & Three(Three_Dim(I)) & " میلیون"
                                t = True
                            Case 3
                                Number_Text = Number_Text & IIf(t = True, " و ", "") & Three(Three_Dim(I)) & " هزار"
                                t = True
                            Case 4
                                Number_Text = Number_Text & IIf(t = True, " و ", "") & Three(Three_Dim(I))
                        End Select
                    End If
                Next
                ' For 1250000 the million slot is 1 and the thousand slot 250, giving "یك میلیون و
                ' دویست و پنجاه هزار".
                Adad = Number_Text
            End If

        End If
    End Function

    Function Three(ByVal Number As Integer) As String

        Dim Dorgham(2) As Byte
        Dim I As Long
        Dim Lenght As Long
        Three = ""

        Lenght = Len(Trim(Str(Number)))

        ' A zero group adds no words to the caller's text.
        If Number = 0 Then
            Three = ""
            Exit Function
        End If
        If Number = 100 Then
            Three = "یكصد"
            Exit Function
        End If


        If Lenght = 2 Then Dorgham(0) = 0
        If Lenght = 1 Then Dorgham(0) = 0 : Dorgham(1) = 0

        ' Expects 0 to 999, because a fourth digit would make the index 3-I negative.
        For I = 1 To Lenght
            ' Fills digits from the right: units go to Dorgham(2) and hundreds to Dorgham(0).
            ' Slots with no digit stay 0, which gives case -1 and adds nothing.
            Dorgham(2 - I + 1) = Mid(Trim(Str(Number)), Lenght - I + 1, 1)
        Next

        'تبدیل صدتایی
        Select Case Dorgham(0) - 1
            Case 0
                Three = "یكصد"
            Case 1
                Three = "دویست"
            Case 2
                Three = "سیصد"
            Case 3
                Three = "چهارصد"
            Case 4
                Three = "پانصد"
            Case 5
                Three = "ششصد"
            Case 6
                Three = "هفتصد"
            Case 7
                Three = "هشتصد"
            Case 8
                Three = "نهصد"
        End Select

        'تبدیل دهتایی

        Select Case Dorgham(1) - 1
            ' A tens digit of 1 takes the teens word from the units digit.
            Case 0
                Select Case Dorgham(2)
                    Case 0
                        Three = Three & " و ده"
                    Case 1
                        Three = Three & " و یازده"
                    Case 2
                        Three = Three & " و دوازده"
                    Case 3
                        Three = Three & " و سیزده"
                    Case 4
                        Three = Three & " و چهارده"
                    Case 5
                        Three = Three & " و پانزده"
                    Case 6
                        Three = Three & " و شانزده"
                    Case 7
                        Three = Three & " و هفده"
                    Case 8
                        Three = Three & " و هجده"
                    Case 9
                        Three = Three & " و نوزده"
                End Select
            Case 1
                Three = Three & " و بیست"
            Case 2
                Three = Three & " و سی"
            Case 3
                Three = Three & " و چهل"
            Case 4
                Three = Three & " و پنجاه"
            Case 5
                Three = Three & " و شصت"
            Case 6
                Three = Three & " و هفتاد"
            Case 7
                Three = Three & " و هشتاد"
            Case 8
                Three = Three & " و نود"
        End Select

        ' Skips the units after a teen, since the teen word already covers them.
        If Dorgham(1) <> 1 Then
            Select Case Dorgham(2) - 1
                Case 0
                    Three = Three & " و یك"
                Case 1
                    Three = Three & " و دو"
                Case 2
                    Three = Three & " و سه"
                Case 3
                    Three = Three & " و چهار"
                Case 4
                    Three = Three & " و پنج"
                Case 5
                    Three = Three & " و شش"
                Case 6
                    Three = Three & " و هفت"
                Case 7
                    Three = Three & " و هشت"
                Case 8
                    Three = Three & " و نه"
            End Select
        End If

        ' Without a hundreds digit the text starts with " و ", and dropping three characters
        ' removes it: 25 becomes "بیست و پنج".
        Three = IIf(Lenght < 3, Mid(Three, 4, Len(Three) - 3), Three)

        Return Three

    End Function

    Function tabdel_harf() As String
        Dim s As String = ""

        If Len(Trim(TextBox5.Text)) > 3 Then
            ' An empty word for the last three characters means they are all zero. For "1250375"
            ' the result is the Adad text for 1250000, then " و ", then "سیصد و هفتاد و پنج".
            If Trim(Me.Three(Mid(Trim(TextBox5.Text), (Len(Trim(TextBox5.Text)) - 2), 3))) = "" Then
                s = Adad(CDbl(Mid(Trim(TextBox5.Text), 1, (Len(Trim(TextBox5.Text)) - 3)) & "000")) & " ریال"
            Else
                s = Adad(CDbl(Mid(Trim(TextBox5.Text), 1, (Len(Trim(TextBox5.Text)) - 3)) & "000")) &
                   " و " & Me.Three(Mid(Trim(TextBox5.Text), (Len(Trim(TextBox5.Text)) - 2), 3)) & " ریال"
            End If
        Else
            ' Text of three characters or fewer goes straight to Three, and Val reads its leading
            ' number.
            s = Three(CInt(Trim(CStr(Val(TextBox5.Text))))) & " ریال"

        End If

        Return s
    End Function

    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        ' Enter moves focus to t1. F1 shows Form_Tarif_Deh_a modally, so the handler waits until
        ' it closes.
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
        End If

    End Sub
End Class
