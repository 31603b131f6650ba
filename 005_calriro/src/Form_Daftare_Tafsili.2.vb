' Lets the user pick an account and a range of documents, then opens or prints the detail ledger
' for that account. nomayash and print both reject an empty TextBox6, then query DatstrasiHesab
' for the current user against the g, k, m, t and t2 codes. A matching row blocks the account;
' otherwise Form_Show_Dafater is shown or printed when ComboBox3 holds its first item, and
' Form_Show_Dafater_t when it holds anything else. Two radio buttons switch between a number range
' in TextBox1/TextBox2 and a date range in TextBox3/TextBox4, and each switch refills the bounds
' with min and max values from sanad1 for the current set_data context. Option Compare Text makes
' the ComboBox3 comparison case-insensitive.
Option Compare Text
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Partial Public Class Form_Daftare_Tafsili
    Inherits System.Windows.Forms.Form

    Private Sub nomayash()
        If Trim(TextBox6.Text) <> "" Then
            ' The first item of ComboBox3 selects Form_Show_Dafater and a three-branch check. Any
            ' other text selects Form_Show_Dafater_t and adds a branch for the t2 level.
            If Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0)) Then

                ' The long run of spaces pads the caption before "تفصیلی" and the account text
                ' from TextBox5 and TextBox6 are appended.
                Form_Show_Dafater.Text = "                                                                                                                      دفتر  "
                Form_Show_Dafater.Text = Form_Show_Dafater.Text & "تفصیلی -" & Trim(TextBox5.Text) & " - " & Trim(TextBox6.Text)
                Dim tb_f As New DataTable
                ' Each OR branch matches a row for the current user whose codes equal the selected
                ' ones down to one level and whose next level is zero. A restriction stored at a
                ' parent level therefore also covers this account. For example, a row with
                ' code_g=g, code_k=k and code_m=0 matches whatever m and t are.
                tb_f = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  " & _
                   "IdKarbar='" & set_data.code & "' and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) or " & _
                   "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ) or " & _
                   "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and code_t>0 and code_t2=0 ))", ClsFunction.DataType.DataTable)
                ' A found row means viewing this account is not allowed for the user, so the
                ' ledger is not opened.
                If tb_f.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                Form_Show_Dafater.ShowDialog()
            Else

                Dim tb_f As New DataTable
                ' Same check as above, plus a fourth branch for rows that match all the way down
                ' to code_t2.
                tb_f = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  " & _
                   "IdKarbar='" & set_data.code & "' and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) or " & _
                   "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ) or " & _
                   "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and code_t>0 and code_t2=0 )or " & _
                   "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and '" & t2 & "'=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable)
                If tb_f.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If


                Form_Show_Dafater_t.Text = "                                                                                                                      دفتر  "
                Form_Show_Dafater_t.Text = Form_Show_Dafater_t.Text & "تفصیلی -" & Trim(TextBox5.Text) & " - " & Trim(TextBox6.Text)

                Form_Show_Dafater_t.ShowDialog()
            End If
        Else
            ' Reached only when TextBox6 is empty or blank, that is, when no account has been
            ' picked.
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayash()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering TextBox5 or TextBox6 moves focus straight to BindingNavigator1, so the account text
    ''' shown in them cannot be typed over.
    ''' </summary>
    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Enter, TextBox6.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Checking RadioButton2 first lets RadioButton1 change state even when it was already
        ' checked, provided both auto-check in one group. Its handler then reloads the number
        ' range for the new ComboBox7 index.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' Index 0 bounds the range by code_s; any other index bounds it by Atf.
                    If ComboBox7.SelectedIndex = 0 Then
                        ' Each bounds query filters sanad1 by the fiscal year and the code_a to
                        ' code_dy values held in set_data. The result is requested as Int16 and
                        ' written into the box as text.
                        TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & _
                                                          "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                                          "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
                                                          "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

                        TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & _
                                                         "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                                         "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
                                                         "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                    Else
                        TextBox1.Text = objDbfunctions.FunQry("select min(Atf) from sanad1 where   salmali='" & set_data.id_salmali & _
                                                         "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                                         "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
                                                         "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

                        TextBox2.Text = objDbfunctions.FunQry("select max(Atf) from sanad1 where   salmali='" & set_data.id_salmali & _
                                                         "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                                         "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
                                                         "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

                    End If

                Catch ex As Exception
                End Try
                ' If a query throws, the remaining assignments are skipped, but focus still moves
                ' to TextBox1 with its text selected for overwriting.
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            ' Mirrors RadioButton1: the date boxes are enabled and the number boxes are cleared
            ' and disabled.
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try

                ' Setting TextBox3 also copies its value into TextBox4 through
                ' TextBox3_TextChanged. TextBox4 must therefore be assigned afterwards so it ends
                ' up holding the max date rather than the min.
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & set_data.id_salmali & _
                            "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                            "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
                            "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & set_data.id_salmali & _
                             "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                             "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
                             "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If

    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, TextBox10.KeyPress, TextBox11.KeyPress
        ' IsNumeric on the typed character accepts digits only. Every other key except Backspace
        ' is replaced with ChrW(0), which cancels it. This handler is shared by six boxes.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Typing a start date sets the end date to the same value, which the user can then edit.
        ' Clearing TextBox3 clears TextBox4 as well.
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
    End Sub
    ''' <summary>
    ''' Prints the detail ledger of the picked account, after the same access check as nomayash:
    ''' through Form_Show_Dafater for the first kind in ComboBox3, else Form_Show_Dafater_t.
    ''' </summary>
    Private Sub print()
        If Trim(TextBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' first checks that ComboBox3 has items before reading Items(0), so an empty list counts
        ' as not first.
        Dim first As Boolean = (ComboBox3.Items.Count > 0 AndAlso Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0).ToString))
        ' The t2 branch is added only when first is False. This gives the same query as the
        ' matching branch of nomayash.
        Dim tb_f As DataTable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  " & _
           "IdKarbar='" & set_data.code & "' and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) or " & _
           "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ) or " & _
           "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and code_t>0 and code_t2=0 )" & _
           If(first, "", " or ('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and '" & t2 & "'=code_t2 and code_t2>0 )") & ")", ClsFunction.DataType.DataTable)
        If tb_f.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The print target follows the same ComboBox3 choice as the form nomayash would show.
        If first Then
            Form_Show_Dafater.print(False, False, "")
        Else
            Form_Show_Dafater_t.print(False, False, "")
        End If
    End Sub

End Class
