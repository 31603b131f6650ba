' Sets which inputs and toolbar buttons of the form are enabled, based on the sabt flag stored in
' three tables for the person whose code is in C_Frm_Etlate_persnel12.TextBox1 and for the current
' set_data codes. set_sabt_kol reads the p_ep_bime_sarbarg row first and makes the whole form
' locked or editable. While Save is still enabled, it then branches on ComboBox2.SelectedIndex.
' Indices 0 and 1 hand off to set_sabt_darmani and set_sabt_ejtemai, and each of those refines its
' own group of controls from a second query on a date. Indices 2 to 4 narrow the form to one or
' two text boxes. All three methods reuse the dt field and build their SQL by string
' concatenation, passing the typed text through SqlText.
Imports System.Data.SqlClient

Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' set_sabt_ejtemai switches ToolStripButton12 to 15, and set_sabt_darmani switches
    ''' ToolStripButton31 to 34. set_sabt_kol disables all eight whenever Save ends up disabled, or
    ''' when ComboBox2 is at index 2, 3 or 4.
    ''' </summary>
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Only the first phase of set_sabt_kol toggles Combobox_chekad1. The index 2, 3 and 4 branches
    ''' leave it as that phase set it.
    ''' </summary>
    Friend WithEvents Combobox_chekad1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents ToolStripButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Co1 to Co3 and TextboxX_chekadAll1 follow the ejtemai inputs, while Combobox_chekad2 and
    ''' Combobox_chekad4 follow the darmani inputs.
    ''' </summary>
    Friend WithEvents Co1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Co3 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Co2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Combobox_chekad2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Combobox_chekad4 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Every query in these methods writes its result here. When set_sabt_kol calls the two
    ''' sub-methods, each overwrites the sarbarg result, but each method reads its own result
    ''' straight after its query.
    ''' </summary>
    Dim dt As DataTable

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each apostrophe, so a'b
    ''' becomes a''b and the literal cannot close early. Nothing becomes an empty string, so the
    ''' WHERE clause then compares against ''.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Entry point for the form's enable state, in two phases: first from the header row's flag,
    ''' then from ComboBox2's index. The second phase reads SaveToolStripButton.Enabled as the
    ''' result of the first.
    ''' </summary>
    Private Sub set_sabt_kol()

        ' The person code is trimmed and escaped, while the set_data codes go in as they stand.
        ' Only the first row's sabt column is examined, so code_p plus the five codes are expected
        ' to pick out one header row.
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_ep_bime_sarbarg where code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Flagged header: every data input is locked and Save and Delete are disabled, leaving
            ' ComboBox2, Edit and ToolStripButton15 usable. ToolStripButton15 is switched off
            ' again in the second phase, because Save is now disabled.
            If dt.Rows(0).Item(0) = True Then
                ComboBox2.Enabled = True
                TextBoxX18.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                ToolStripButton15.Enabled = True
                TextBoxX20.Enabled = False
                TextBoxX21.Enabled = False
                TextBoxX17.Enabled = False
                t1.Enabled = False
                t2.Enabled = False
                t3.Enabled = False
                TextBoxX12.Enabled = False
                TextBoxX14.Enabled = False
                TextBoxX9.Enabled = False
                TextBox15.Enabled = False
                CheckBox500.Enabled = False
                CheckBox5.Enabled = False
                CheckBox50.Enabled = False
                CheckBox4.Enabled = False
                ComboBox1.Enabled = False
                Combobox_chekad4.Enabled = False
                Combobox_chekad2.Enabled = False
                Combobox_chekad1.Enabled = False
                Co1.Enabled = False
                Co2.Enabled = False
                Co3.Enabled = False
                TextboxX_chekadAll1.Enabled = False

            Else
                ' The row exists but its flag is false, so all inputs, Save and Delete are opened,
                ' and Edit and ToolStripButton15 are disabled.
                TextBoxX20.Enabled = True
                TextBoxX21.Enabled = True
                TextBoxX17.Enabled = True
                t1.Enabled = True
                t2.Enabled = True
                t3.Enabled = True
                TextBoxX12.Enabled = True
                TextBoxX14.Enabled = True
                TextBoxX9.Enabled = True
                TextBox15.Enabled = True
                CheckBox500.Enabled = True
                CheckBox5.Enabled = True
                CheckBox50.Enabled = True
                CheckBox4.Enabled = True
                ComboBox2.Enabled = True
                ComboBox1.Enabled = True
                Combobox_chekad4.Enabled = True
                Combobox_chekad2.Enabled = True
                Combobox_chekad1.Enabled = True
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                ToolStripButton15.Enabled = False


                ' TextBoxX18 is editable only when ComboBox2 is at index 3, and the index 3 branch
                ' below keeps it that way.
                If ComboBox2.SelectedIndex = 3 Then
                    TextBoxX18.Enabled = True
                Else
                    TextBoxX18.Enabled = False
                End If
                Co1.Enabled = True
                Co2.Enabled = True
                Co3.Enabled = True
                TextboxX_chekadAll1.Enabled = True

            End If
        Else
            ' No header row yet: the same as the unflagged case except that ToolStripButton15
            ' stays enabled. For indices 0 and 1, set_sabt_ejtemai then sets it again. For indices
            ' 2 to 4 it is disabled below.
            TextBoxX20.Enabled = True
            TextBoxX21.Enabled = True
            TextBoxX17.Enabled = True
            t1.Enabled = True
            t2.Enabled = True
            t3.Enabled = True
            TextBoxX12.Enabled = True
            TextBoxX14.Enabled = True
            TextBoxX9.Enabled = True
            TextBox15.Enabled = True
            CheckBox500.Enabled = True
            CheckBox5.Enabled = True
            CheckBox50.Enabled = True
            CheckBox4.Enabled = True
            ComboBox1.Enabled = True
            Combobox_chekad4.Enabled = True
            Combobox_chekad2.Enabled = True
            ComboBox2.Enabled = True
            Combobox_chekad1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
            ToolStripButton15.Enabled = True


            If ComboBox2.SelectedIndex = 3 Then
                TextBoxX18.Enabled = True
            Else
                TextBoxX18.Enabled = False
            End If
            Co1.Enabled = True
            Co2.Enabled = True
            Co3.Enabled = True
            TextboxX_chekadAll1.Enabled = True


        End If


        ' Save is disabled here only in the flagged-header case, and then every detail button is
        ' shut off regardless of ComboBox2.
        If SaveToolStripButton.Enabled = False Then
            ToolStripButton12.Enabled = False
            ToolStripButton13.Enabled = False
            ToolStripButton14.Enabled = False
            ToolStripButton15.Enabled = False
            ToolStripButton31.Enabled = False
            ToolStripButton32.Enabled = False
            ToolStripButton33.Enabled = False
            ToolStripButton34.Enabled = False

        Else
            ' Indices 0 and 1 leave both detail groups to their own tables. set_sabt_darmani and
            ' set_sabt_ejtemai set disjoint sets of controls, so swapping the two calls would not
            ' change the result.
            If ComboBox2.SelectedIndex = 0 Or ComboBox2.SelectedIndex = 1 Then
                set_sabt_darmani()
                set_sabt_ejtemai()
            Else
                ' Index 2 keeps only TextBoxX20 editable. Assigning SaveToolStripButton.Enabled
                ' always gives True here, because this branch runs only when Save is enabled.
                ' ComboBox2 and Combobox_chekad1 are not touched, and TextBoxX18 keeps the False
                ' it got in the first phase.
                If ComboBox2.SelectedIndex = 2 Then
                    ToolStripButton31.Enabled = False
                    ToolStripButton33.Enabled = False
                    ToolStripButton32.Enabled = False
                    ToolStripButton34.Enabled = False
                    ToolStripButton12.Enabled = False
                    ToolStripButton14.Enabled = False
                    ToolStripButton13.Enabled = False
                    ToolStripButton15.Enabled = False
                    TextBoxX20.Enabled = SaveToolStripButton.Enabled
                    TextBoxX21.Enabled = False
                    TextBoxX17.Enabled = False
                    t1.Enabled = False
                    t2.Enabled = False
                    t3.Enabled = False
                    TextBoxX12.Enabled = False
                    TextBoxX14.Enabled = False
                    TextBoxX9.Enabled = False
                    TextBox15.Enabled = False
                    CheckBox500.Enabled = False
                    CheckBox5.Enabled = False
                    CheckBox50.Enabled = False
                    CheckBox4.Enabled = False
                    ComboBox1.Enabled = False
                    Combobox_chekad4.Enabled = False
                    Combobox_chekad2.Enabled = False
                    Co1.Enabled = False
                    Co2.Enabled = False
                    Co3.Enabled = False
                    TextboxX_chekadAll1.Enabled = False


                End If
                ' Index 3 locks the same controls as index 2, but TextBoxX18 stays enabled from
                ' the first phase. Its text is reset to the trimmed value held in its Tag, which
                ' drops any unsaved typing.
                If ComboBox2.SelectedIndex = 3 Then
                    TextBoxX18.Text = Trim(TextBoxX18.Tag)
                    ToolStripButton31.Enabled = False
                    ToolStripButton33.Enabled = False
                    ToolStripButton32.Enabled = False
                    ToolStripButton34.Enabled = False
                    ToolStripButton12.Enabled = False
                    ToolStripButton14.Enabled = False
                    ToolStripButton13.Enabled = False
                    ToolStripButton15.Enabled = False
                    TextBoxX20.Enabled = SaveToolStripButton.Enabled
                    TextBoxX21.Enabled = False
                    TextBoxX17.Enabled = False
                    t1.Enabled = False
                    t2.Enabled = False
                    t3.Enabled = False
                    TextBoxX12.Enabled = False
                    TextBoxX14.Enabled = False
                    TextBoxX9.Enabled = False
                    TextBox15.Enabled = False
                    CheckBox500.Enabled = False
                    CheckBox5.Enabled = False
                    CheckBox50.Enabled = False
                    CheckBox4.Enabled = False
                    ComboBox1.Enabled = False
                    Combobox_chekad4.Enabled = False
                    Combobox_chekad2.Enabled = False
                    Co1.Enabled = False
                    Co2.Enabled = False
                    Co3.Enabled = False
                    TextboxX_chekadAll1.Enabled = False


                End If
                ' Index 4 keeps TextBoxX20 and TextBoxX21 and disables TextBoxX18. Any other
                ' index, such as -1 when nothing is selected, matches none of these checks, so the
                ' first-phase state stands unchanged.
                If ComboBox2.SelectedIndex = 4 Then
                    ToolStripButton31.Enabled = False
                    ToolStripButton33.Enabled = False
                    ToolStripButton32.Enabled = False
                    ToolStripButton34.Enabled = False
                    ToolStripButton12.Enabled = False
                    ToolStripButton14.Enabled = False
                    ToolStripButton13.Enabled = False
                    ToolStripButton15.Enabled = False
                    TextBoxX20.Enabled = SaveToolStripButton.Enabled
                    TextBoxX21.Enabled = SaveToolStripButton.Enabled
                    TextBoxX17.Enabled = False
                    t1.Enabled = False
                    t2.Enabled = False
                    t3.Enabled = False
                    TextBoxX18.Enabled = False
                    TextBoxX12.Enabled = False
                    TextBoxX14.Enabled = False
                    TextBoxX9.Enabled = False
                    TextBox15.Enabled = False
                    CheckBox500.Enabled = False
                    CheckBox5.Enabled = False
                    CheckBox50.Enabled = False
                    CheckBox4.Enabled = False
                    ComboBox1.Enabled = False
                    Combobox_chekad4.Enabled = False
                    Combobox_chekad2.Enabled = False
                    Co1.Enabled = False
                    Co2.Enabled = False
                    Co3.Enabled = False
                    TextboxX_chekadAll1.Enabled = False

                End If
            End If



        End If

    End Sub
    ''' <summary>
    ''' Sets TextBox15, the three checkboxes, Co1 to Co3, TextboxX_chekadAll1 and ToolStripButton12
    ''' to 15. It uses the p_ep_bime_Ejtemai row for the same person and codes on the date in
    ''' TextBox15. When Save is disabled it changes nothing, so set_sabt_kol's lockdown holds.
    ''' </summary>
    Private Sub set_sabt_ejtemai()
        If SaveToolStripButton.Enabled = False Then

        Else
            ' The date is read from TextBox15 at call time, so the box must already hold the date
            ' to check. Another date can match a different row or none.
            dt = objDbfunctions.FunQry("SELECT sabt FROM p_ep_bime_Ejtemai where code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and tarikh_ejra = '" & SqlText(Trim(TextBox15.Text)) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Flagged row: the inputs are locked, ToolStripButton13 and 15 are enabled, and 12
                ' and 14 are disabled.
                If dt.Rows(0).Item(0) = True Then
                    TextBox15.Enabled = False
                    CheckBox500.Enabled = False
                    CheckBox5.Enabled = False
                    CheckBox50.Enabled = False
                    ToolStripButton12.Enabled = False
                    ToolStripButton14.Enabled = False
                    ToolStripButton13.Enabled = True
                    ToolStripButton15.Enabled = True
                    Co1.Enabled = False
                    Co2.Enabled = False
                    Co3.Enabled = False
                    TextboxX_chekadAll1.Enabled = False
                Else
                    ' Unflagged row: this inverts the flagged button state, with 12 and 14 on and
                    ' 13 and 15 off, and opens all inputs.
                    ToolStripButton12.Enabled = True
                    ToolStripButton14.Enabled = True
                    ToolStripButton13.Enabled = False
                    ToolStripButton15.Enabled = False
                    TextBox15.Enabled = True
                    CheckBox500.Enabled = True
                    CheckBox5.Enabled = True
                    CheckBox50.Enabled = True
                    Co1.Enabled = True
                    Co2.Enabled = True
                    Co3.Enabled = True
                    TextboxX_chekadAll1.Enabled = True

                End If
            Else
                ' No row for that date: 12 and 15 are on and 13 and 14 are off, so this differs
                ' from the unflagged case only for 14 and 15.
                ToolStripButton12.Enabled = True
                ToolStripButton14.Enabled = False
                ToolStripButton13.Enabled = False
                ToolStripButton15.Enabled = True
                TextBox15.Enabled = True
                CheckBox500.Enabled = True
                CheckBox5.Enabled = True
                CheckBox50.Enabled = True
                Co1.Enabled = True
                Co2.Enabled = True
                Co3.Enabled = True
                TextboxX_chekadAll1.Enabled = True

            End If

        End If

    End Sub
    ''' <summary>
    ''' Mirrors set_sabt_ejtemai for the darmani group: TextBoxX17, t1 to t3, TextBoxX12,
    ''' TextBoxX14, TextBoxX9, ComboBox1, Combobox_chekad2, Combobox_chekad4, CheckBox4 and
    ''' ToolStripButton31 to 34. It does nothing while Save is disabled.
    ''' </summary>
    Private Sub set_sabt_darmani()
        If SaveToolStripButton.Enabled = False Then

        Else

            ' Same key columns as the header query, plus tarikh_ejra taken from TextBoxX17 at call
            ' time. The date box must be filled before this runs.
            dt = objDbfunctions.FunQry("SELECT sabt FROM p_ep_bime_darmani where code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and tarikh_ejra = '" & SqlText(Trim(TextBoxX17.Text)) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Flagged row: the inputs are locked, ToolStripButton32 and 34 are enabled, and 31
                ' and 33 are disabled.
                If dt.Rows(0).Item(0) = True Then
                    TextBoxX17.Enabled = False
                    t1.Enabled = False
                    t2.Enabled = False
                    t3.Enabled = False
                    TextBoxX12.Enabled = False
                    TextBoxX14.Enabled = False
                    TextBoxX9.Enabled = False
                    ComboBox1.Enabled = False
                    Combobox_chekad4.Enabled = False
                    Combobox_chekad2.Enabled = False
                    CheckBox4.Enabled = False
                    ToolStripButton31.Enabled = False
                    ToolStripButton33.Enabled = False
                    ToolStripButton32.Enabled = True
                    ToolStripButton34.Enabled = True
                Else
                    ' Unflagged row: 31 and 33 are on, 32 and 34 are off, and all darmani inputs
                    ' are opened.
                    ToolStripButton31.Enabled = True
                    ToolStripButton33.Enabled = True
                    ToolStripButton32.Enabled = False
                    ToolStripButton34.Enabled = False
                    TextBoxX17.Enabled = True
                    t1.Enabled = True
                    t2.Enabled = True
                    t3.Enabled = True
                    TextBoxX12.Enabled = True
                    TextBoxX14.Enabled = True
                    TextBoxX9.Enabled = True
                    ComboBox1.Enabled = True
                    Combobox_chekad4.Enabled = True
                    Combobox_chekad2.Enabled = True
                    CheckBox4.Enabled = True

                End If
            Else
                ' No row for that date: 31 and 34 are on and 32 and 33 are off. This differs from
                ' the unflagged case only for 33 and 34.
                ToolStripButton31.Enabled = True
                ToolStripButton33.Enabled = False
                ToolStripButton32.Enabled = False
                ToolStripButton34.Enabled = True
                TextBoxX17.Enabled = True
                t1.Enabled = True
                t2.Enabled = True
                t3.Enabled = True
                TextBoxX12.Enabled = True
                TextBoxX14.Enabled = True
                TextBoxX9.Enabled = True
                ComboBox1.Enabled = True
                Combobox_chekad4.Enabled = True
                Combobox_chekad2.Enabled = True
                CheckBox4.Enabled = True

            End If


        End If
    End Sub
End Class
