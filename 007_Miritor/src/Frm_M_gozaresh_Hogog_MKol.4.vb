' Fills a payroll summary grid for the employment code, year and month chosen on
' G_Frm_M_gozaresh_Hogog01a and the unit codes in set_data. `lode` first rebuilds the staging
' table p_M_Mohasebe_HogogShowKoliFuShow, then queries one sum per person and column into each
' cell. For some headers it adds the summed p_M_Mamoriyat amounts or the p_M_Mohasebe_Eydi amount.
' Column totals go into the last grid row. A toolbar button shows SplashScreen1 as a modal dialog
' in mode 1.
Option Explicit On

Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

  Sub lode()
    ' Column 0 holds code_p and the value loops start at column 2, so a grid with fewer than three
    ' columns has nothing to fill.
    If DataGridView1.Rows.Count < 1 Or DataGridView1.Columns.Count < 3 Then Exit Sub
    Dim dt As New DataTable
    Dim D_daryafti, D_kosurat, D_mozaya, D_keshidani As Double
    Dim sh_maz As Double = 0

    Dim mablag_mamoriyat As Double = 0
    Dim dtmamoriyat As DataTable
    Dim dteydi As DataTable

    ' The staging table is emptied before the insert so rows from an earlier run are not summed
    ' twice by the per-cell queries below.
    objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow ", ClsFunction.DataType.DataTable)

    ' The month is the combo index plus one, so index 0 gives month 1; the where clause repeats
    ' the year, month and employment filters on the function's output.
    objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_HogogShowKoliFu('" & SqlText(set_data.code_da) & "','" & SqlText(set_data.code_dy) & "' ," & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ) where code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "   and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ", ClsFunction.DataType.DataTable)

    D_daryafti = 0
    D_keshidani = 0
    D_mozaya = 0
    D_kosurat = 0
    ' Row 0 is skipped and the last row receives totals, so with 5 rows k runs 1 to 3 and row 4
    ' gets the sums.
    If DataGridView1.Rows.Count > 2 And DataGridView1.ColumnCount > 2 Then
      For i As Integer = 2 To DataGridView1.Columns.Count - 1

        Dim sum As Double = 0

        For k As Integer = 1 To DataGridView1.Rows.Count - 2

          ' This one header is read from p_M_Mohasebe_Hogog with the full filter set, bypassing
          ' the staging table.
          If Trim(DataGridView1.Columns(i).HeaderText.ToString) = "کارکرد موثر" Then
            dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Hogog where name_amalkar=N'" & SqlText(Trim(DataGridView1.Columns(i).HeaderText.ToString)) & "' and noe_amalkar like '" & SqlText(Mid(DataGridView1.Columns(i).Name, 1, 1)) & "%'     and  code_p=N'" & SqlText(Trim(DataGridView1.Rows(k).Cells(0).Value.ToString)) & "'  and code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "   and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ", ClsFunction.DataType.DataTable)

          Else

            ' The first character of the column Name is used as a prefix match on noe_amalkar.
            dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow where name_amalkar=N'" & SqlText(Trim(DataGridView1.Columns(i).HeaderText.ToString)) & "' and noe_amalkar like '" & SqlText(Mid(DataGridView1.Columns(i).Name, 1, 1)) & "%'     and  code_p=N'" & SqlText(Trim(DataGridView1.Rows(k).Cells(0).Value.ToString)) & "'   ", ClsFunction.DataType.DataTable)

          End If

          ' An aggregate sum still returns one row when nothing matches; the null value becomes an
          ' empty string and Val turns it into 0.
          If dt.Rows.Count > 0 Then
            DataGridView1.Rows(k).Cells(i).Value = Val(dt.Rows(0)(0).ToString)
            sum += Val(dt.Rows(0)(0).ToString)
          End If
          ' Reset for every cell, so an amount found for one person is not added again at the
          ' total step for the next person.
          mablag_mamoriyat = 0


          If Trim(DataGridView1.Columns(i).HeaderText) = "حق ماموریت" Or Trim(DataGridView1.Columns(i).HeaderText) = "جمع مزایا" Or Trim(DataGridView1.Columns(i).HeaderText) = "خالص پرداختی" Then
            dtmamoriyat = New DataTable
            dtmamoriyat = objDbfunctions.FunQry("select sum(HazineSafar+MabBaBeytote+MabBedonBeytote)  from p_M_Mamoriyat where code_p='" & SqlText(Trim(DataGridView1.Rows(k).Cells(0).Value.ToString)) & " '     and  sal_jari='" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ' and   mah_jari='" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " '  ", ClsFunction.DataType.DataTable)

            If dtmamoriyat.Rows.Count > 0 Then
              mablag_mamoriyat = Val(dtmamoriyat.Rows(0)(0).ToString)
            Else
              mablag_mamoriyat = 0
            End If

            ' Only the "حق ماموریت" column gets the amount here; for the two total headers it is
            ' added once at the total step instead.
            If mablag_mamoriyat <> 0 And Not (Trim(DataGridView1.Columns(i).HeaderText) = "جمع مزایا" Or Trim(DataGridView1.Columns(i).HeaderText) = "خالص پرداختی") Then

              If dt.Rows.Count > 0 Then
                DataGridView1.Rows(k).Cells(i).Value = Val(dt.Rows(0)(0).ToString) + mablag_mamoriyat
                sum += mablag_mamoriyat
              Else
                DataGridView1.Rows(k).Cells(i).Value = mablag_mamoriyat
                sum += mablag_mamoriyat
              End If
            End If
          End If
          ' Reset for every cell for the same reason as mablag_mamoriyat.
          sh_maz = 0
          ' Runs only when CheckBox8 is ticked and NoeMali is not 3; only the first returned row's
          ' Mablag (column 1) is used.
          If G_Frm_M_gozaresh_Hogog01a.CheckBox8.Checked = True And (Trim(DataGridView1.Columns(i).HeaderText) = "عیدی و پاداش" Or Trim(DataGridView1.Columns(i).HeaderText) = "جمع مزایا" Or Trim(DataGridView1.Columns(i).HeaderText) = "خالص پرداختی") And set_narmafzar.NoeMali <> 3 Then

            dteydi = New DataTable
            dteydi = objDbfunctions.FunQry("select Maliayat,Mablag from p_M_Mohasebe_Eydi  where code_p=N'" & SqlText(Trim(DataGridView1.Rows(k).Cells(0).Value.ToString)) & "'  and Id In (select Id from p_M_Mohasebe_EydiSarbarg where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and sal_jari='" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "' and mah_jari='" & (G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & "' and sabt ='1')", ClsFunction.DataType.DataTable)

            If dteydi.Rows.Count > 0 Then
              sh_maz = Val(dteydi.Rows(0)(1).ToString)
            Else
              sh_maz = 0
            End If


            If Not (Trim(DataGridView1.Columns(i).HeaderText) = "جمع مزایا" Or Trim(DataGridView1.Columns(i).HeaderText) = "خالص پرداختی") Then
              If dt.Rows.Count > 0 Then
                DataGridView1.Rows(k).Cells(i).Value = Val(dt.Rows(0)(0).ToString) + sh_maz
                sum += sh_maz
              Else
                DataGridView1.Rows(k).Cells(i).Value = sh_maz
                sum += sh_maz
              End If
            End If
          End If

          ' Total columns receive both extras on top of the queried value: a cell of 1000 with 200
          ' and 50 becomes 1250, and the column sum grows by the same 250.
          If Trim(DataGridView1.Columns(i).HeaderText) = "جمع مزایا" Or Trim(DataGridView1.Columns(i).HeaderText) = "خالص پرداختی" Then
            DataGridView1.Rows(k).Cells(i).Value = Val(DataGridView1.Rows(k).Cells(i).Value.ToString) + mablag_mamoriyat + sh_maz
            sum = sum + mablag_mamoriyat + sh_maz
          End If
        Next

        ' The last row is not visited by the k loop, so it holds only the column total.
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(i).Value = sum

        ' A zero-sum column is hidden unless it is sum_daryafti; the named columns are hidden
        ' whatever their sum.
        If (sum = 0 And Trim(DataGridView1.Columns(i).Name) <> "sum_daryafti") Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval_gabl" Or Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol_asli" Or Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Or Trim(DataGridView1.Columns(i).Name) = "bime_mashmol_baznashastagi" Or Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then
          DataGridView1.Columns(i).Visible = False
        End If

      Next i
      ' Failures here, such as no current row, are ignored and the grid keeps its values.
      Try
        DataGridView1.CurrentRow.Selected = False
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = SystemColors.InactiveCaptionText
      Catch ex As Exception

      End Try
    End If

    Try
      For i As Integer = 2 To DataGridView1.Columns.Count - 1
        ' When NoeMali is 3 the "حقوق پایه" header is relabelled "پایه سنوات".
        If DataGridView1.Columns(i).HeaderText = "حقوق پایه" And set_narmafzar.NoeMali = 3 Then DataGridView1.Columns(i).HeaderText = "پایه سنوات"
      Next i
    Catch ex As Exception
    End Try

  End Sub
  ''' <summary>
  ''' Sets noe to 1 before showing the dialog modally and disposes it once the dialog closes.
  ''' </summary>
  Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
    SplashScreen1.noe = 1
    SplashScreen1.ShowDialog()
    SplashScreen1.Dispose()
  End Sub
End Class
