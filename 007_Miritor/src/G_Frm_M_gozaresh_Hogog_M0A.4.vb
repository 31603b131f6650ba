' Builds a payroll report grid on this form from data held by the open G_Frm_M_gozaresh_Hogog01a
' form. On load, it sets menu and toolbar visibility from set_narmafzar.NoeMali and a shercat
' lookup, then copies year, month and te1 values from that form. It then fills the grid in one of
' two ways, either through LodeMovage or through frm_lode_aval followed by frm_lode, and finally
' renames or hides certain column headers. frm_lode and the load handler share DataGridView1,
' where row 0 can be a hidden placeholder, and both end by calling MohasebeHohog.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Fills the grid in one of two modes, depending on whether the source form is visible; in both
    ''' modes MohasebeHohog runs last so it sees the final rows.
    ''' </summary>
    Public Function frm_lode(ByVal code_p As String, ByVal name_p As String, ByVal sal_in As String, ByVal mah_in As String, ByVal code_estakhdam_in As Integer, ByVal olaviat As Integer) As Boolean

        ' Set before any rows are added, so it is already true when MohasebeHohog runs.
        mohasebe_hogog = True


        ' Batch mode copies every row of DataGridView2; otherwise a single code and name pair is
        ' shown.
        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then

            Try
                DataGridView1.Rows.Clear()
                ' A hidden placeholder occupies index 0, so copied rows start at index 1.
                DataGridView1.Rows.Add("0")
                DataGridView1.Rows(0).Visible = False
            Catch ex As Exception

            End Try

            For i As Integer = 0 To G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1
                DataGridView1.Rows.Add(Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i).Cells(0).Value.ToString), Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i).Cells(1).Value.ToString))
                ' Source row i lands at grid row i + 1 because of the placeholder; for example,
                ' source row 0 becomes grid row 1.
                DataGridView1.Rows(i + 1).Cells(0).Tag = 0
                DataGridView1.Rows(i + 1).Cells(1).Tag = 0
            Next


            Try

                ' A closing row with an empty second cell is appended after the copied rows and
                ' before MohasebeHohog runs.
                DataGridView1.Rows.Add("جمع", "")
                MohasebeHohog()
            Catch ex As Exception

            End Try

        Else

            Try
                ' Replaces the person row at index 1 from an earlier call. When that row does not
                ' exist, the exception is swallowed and the new row is simply appended.
                DataGridView1.Rows.RemoveAt(1)
            Catch ex As Exception

            End Try

            Try
                DataGridView1.Rows.Add(code_p, name_p)
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0).Tag = 0
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1).Tag = 0

                MohasebeHohog()
            Catch ex As Exception

            End Try


        End If

    End Function
    ''' <summary>
    ''' The order matters here: visibility is set first, then period values are read, then the grid
    ''' is filled, then headers are adjusted.
    ''' </summary>
    Private Sub Form_M_Mohasebe_Hogog_M_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        تسهیمبههمهدهیاریهاToolStripMenuItem.Visible = False
        ToolStripButton10.Visible = False


        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim style As New DataGridViewCellStyle
        '-----------------------------------------طراجی مجدد -----------------------------------
        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            ' When the source form is visible, the blank-print item is shown only if NoeMali is
            ' not 3. With NoeMali 3, a te1 value of 3 shows a different item instead.
            If set_narmafzar.NoeMali <> 3 Then

                ToolStripButton5.Visible = False
                چاپخالیToolStripMenuItem.Visible = True

            Else


                ToolStripButton5.Visible = False
                چاپخالیToolStripMenuItem.Visible = False

                If Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) = 3 Then
                    تسهیمبههمهدهیاریهاToolStripMenuItem.Visible = True

                End If

            End If


        Else

            ToolStripButton5.Visible = False
            چاپخالیToolStripMenuItem.Visible = False

        End If

        '------------------------------------------پایان کارکلی---------------------------------------

        If set_narmafzar.NoeMali <> 3 Then

            یکپرسنلکارکناندائمیToolStripMenuItem.Visible = False
        End If

        '------------------------------------------پایان کارفردی---------------------------------------

        If set_narmafzar.NoeMali <> 3 Then

            ToolStripButton6.Visible = False
            پایانکارفردیToolStripMenuItem.Visible = True
        Else


            ToolStripButton6.Visible = False
            پایانکارفردیToolStripMenuItem.Visible = False

        End If


        If set_narmafzar.NoeMali <> 3 Then

            ToolStripLabel1.Visible = False
            چاپپایانکارکلیToolStripMenuItem.Visible = True
        Else


            ToolStripLabel1.Visible = False
            چاپپایانکارکلیToolStripMenuItem.Visible = False

        End If

        '------------------------------------------پایان تعرفه انجام کار---------------------------------------

        If set_narmafzar.NoeMali <> 3 Then

            ToolStripLabel2.Visible = False
            تعرفهانجامکارToolStripMenuItem.Visible = True
        Else


            ToolStripLabel2.Visible = False
            تعرفهانجامکارToolStripMenuItem.Visible = False

        End If


        Dim dt_chappayankarvakarayijoda As New DataTable
        ' Single quotes in the shercat id are doubled so the id sits inside the SQL literal; any
        ' returned row sets the flag.
        dt_chappayankarvakarayijoda = objDbfunctions.FunQry_sys("select chappayankarvakarayijoda from   shercat where chappayankarvakarayijoda='1' and  id ='" & Replace(CStr(set_data.id_shercat), "'", "''") & "'", ClsFunction.DataType.DataTable)
        chappayankarvakarayijodaa = False
        If dt_chappayankarvakarayijoda.Rows.Count > 0 Then
            chappayankarvakarayijodaa = True
        End If


        ' Both the end-of-work item and the next item require NoeMali = 3 and the shercat flag to
        ' be set.
        If set_narmafzar.NoeMali = 3 And chappayankarvakarayijodaa = True Then

            ToolStripLabel3.Visible = False
            پایانکارToolStripMenuItem.Visible = True
        Else


            ToolStripLabel3.Visible = False
            پایانکارToolStripMenuItem.Visible = False

        End If
        '------------------------------------------فوقالعادهکارایی---------------------------------------

        If set_narmafzar.NoeMali = 3 And chappayankarvakarayijodaa = True Then

            ToolStripLabel4.Visible = False
            فوقالعادهکاراییToolStripMenuItem.Visible = True
        Else


            ToolStripLabel4.Visible = False
            فوقالعادهکاراییToolStripMenuItem.Visible = False

        End If


        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style

        Me.sal = G_Frm_M_gozaresh_Hogog01a.t1.Text
        ' SelectedIndex is zero-based, so index 0 gives month 1.
        Me.mah = G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1
        Me.code_estakhdam = Val(G_Frm_M_gozaresh_Hogog01a.te1.Text)

        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then

            ' When C2 index is 2, LodeMovage fills the grid and Exit Sub skips frm_lode_aval and
            ' frm_lode.
            If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then


                If set_narmafzar.NoeMali = 1 Then
                    ToolStripButton10.Visible = True
                End If
                LodeMovage()
                Try


                    ' The scan starts at column 2, which skips the code and name columns; headers
                    ' are matched by exact text.
                    For i As Integer = 2 To DataGridView1.Columns.Count - 1
                        If DataGridView1.Columns(i).HeaderText = "بیمه تامین اجتماعی سهم کارگر" Then
                            DataGridView1.Columns(i).HeaderText = "بیمه تامین اجتماعی"
                        ElseIf DataGridView1.Columns(i).HeaderText = "معوقه مالیات" Then
                            DataGridView1.Columns(i).Visible = False
                        End If


                    Next
                Catch ex As Exception

                End Try
                Exit Sub
            End If

        End If


        ' frm_lode_aval runs first, then frm_lode is passed empty code and name values.
        frm_lode_aval(Trim(sal), Val(mah), code_estakhdam, "")
        frm_lode("", "", Trim(sal), Val(mah), code_estakhdam, 0)


        Try


            For i As Integer = 2 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(i).HeaderText = "بیمه تامین اجتماعی سهم کارگر" Then
                    DataGridView1.Columns(i).HeaderText = "بیمه تامین اجتماعی"
                End If



            Next
        Catch ex As Exception

        End Try


    End Sub
End Class
