' Moves the income budget of the current unit and fiscal year between the database and Excel in
' both directions. SaveA reads the budget view for the set_data codes and year and writes it to a
' new workbook through late-bound Excel automation. It builds a two-header-row array, writes it in
' one range assignment and saves the workbook to a folder the user picks. ToolStripButton5 lets
' the user choose an Excel file, and ImportExcellData reads that file through the ACE OLE DB
' provider. For each row it maps the code to an account, adds a zero budget row when none exists,
' writes the approved amount, and then refreshes the grid and totals.
Imports calriro.ClsFunction
Imports System.Threading
Imports System.Globalization
Imports Janus.Windows.GridEX
Partial Public Class Form_Budget_Mosavab_Daramad1
    Inherits System.Windows.Forms.Form

    Private Sub SaveA()


        ' The nine selected columns line up with the nine header columns built below, and the
        ' literal '0' columns fill positions that this view has no data for. The rows are ordered
        ' by code_h_t2, so the sheet lists codes in ascending order.
        Dim sql As String = "select code_h_t2,name_t2,'0' as mab_p_v_g_dore_gabl,'0' as  mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,'0' as sharjam,mab_boje_p,mab_boje_m " & _
         " from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "     order by code_h_t2"
        Dim jadval As New DataTable
        jadval = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        ' With no rows the method leaves before Excel is started or the thread culture is changed,
        ' so no workbook is created.
        If jadval.Rows.Count < 1 Then
            Exit Sub
        End If
        ' The current culture is saved here and put back at the end of the method, so the Excel
        ' automation calls below run under en-US.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")


        ' Late binding through CreateObject needs only an installed Excel and no compile-time
        ' interop reference, so every Excel member below is resolved at run time.
        Dim excelApp As Object = CreateObject("Excel.Application")

        Dim excelwb As Object

        excelwb = excelApp.workbooks.add

        Dim i As Integer

        Dim arData(,) As Object

        ' Two header rows come before the data rows. The range at cel2 is sized to the first
        ' dimension of this array, Rows.Count+2 rows.
        ReDim arData(jadval.Rows.Count + 1, jadval.Columns.Count - 1)
        ' Row 0 holds fixed English column keys. ImportExcellData opens the sheet with HDR=YES, so
        ' this row becomes the column names when the file is read back.
        arData(0, 0) = "BgtCode_Level3".ToUpper
        arData(0, 1) = "BgtTitle_Level3".ToUpper
        arData(0, 2) = "AmalkardeSale_2".ToUpper
        arData(0, 3) = "MosavabeSale_1".ToUpper
        arData(0, 4) = "AmalkardeSale3_2".ToUpper
        arData(0, 5) = "AmalkardeSale9_1".ToUpper
        arData(0, 6) = "SarJam".ToUpper
        arData(0, 7) = "PishbiniSale".ToUpper
        arData(0, 8) = "MosavabeSale".ToUpper
        ' Row 1 holds the Persian titles. Year labels are offsets from sal: with sal = N, columns
        ' 2 and 4 show N-2, columns 3, 5 and 7 show N-1, and column 8 shows N.
        arData(1, 0) = "کد جزء".ToUpper
        arData(1, 1) = "عنوان جزء".ToUpper
        arData(1, 2) = ("وصولی قطعی " & (sal - 2).ToString).ToUpper
        arData(1, 3) = "مصوب " & (sal - 1).ToString.ToUpper
        arData(1, 4) = ("وصولی قطعی 3 ماهه آخر " & (sal - 2).ToString).ToUpper
        arData(1, 5) = ("وصولی قطعی 9 ماهه اول " & (sal - 1).ToString).ToUpper

        arData(1, 6) = "سرجمع".ToUpper
        arData(1, 7) = ("پیشنهاد " & (sal - 1).ToString).ToUpper
        arData(1, 8) = ("مصوب " & sal.ToString).ToUpper


        ' Table cells are copied into arData from row 2 down, column by column. An error on one
        ' cell is ignored and leaves that cell empty.
        For i = 0 To jadval.Columns.Count - 1 Step 1

            For r As Integer = 0 To jadval.Rows.Count - 1 Step 1


                Try
                    arData(r + 2, i) = jadval.Rows(r).ItemArray(i)

                Catch ex As Exception

                End Try


            Next r


        Next i

        Dim strTemp As String = String.Empty

        ' This gives the letter of the last column, for example "I" for the nine columns queried
        ' above.
        strTemp = ExcelColName(jadval.Columns.Count)


        Dim excelSheet As Object
        excelSheet = excelwb.Worksheets(1)

        ' For 9 columns and 50 data rows this gives "A1:I52".
        Dim cel2 As String = String.Format("A1:{0}{1}", strTemp, jadval.Rows.Count + 2)

        ' Assigning the whole 2-D array to Value2 fills the block in one automation call instead
        ' of one call per cell, so the range must match the array's size exactly.
        excelSheet.Range(cel2).Value2 = arData
        excelSheet = Nothing

        ' Clearing the path makes the folder dialog open without a previous selection.
        FolderBrowserDialog1.SelectedPath = ""

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The file name is the unit name with the "دهیاری " prefix removed, then NoeShahr and
            ' sal, saved as .xls in the chosen folder.
            excelwb.SaveAs(FolderBrowserDialog1.SelectedPath & "\" & set_data.name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal.ToString & ".xls")


            ' After saving, the workbook is closed and Excel is told to quit. The references are
            ' dropped and a collection is forced so the COM objects can be released.
            excelwb.Close(True)
            excelwb = Nothing
            excelApp.Quit()
            excelApp = Nothing
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)

        Else
            ' When the dialog is cancelled, the unsaved workbook is discarded and Excel still
            ' quits.
            excelwb.Close(False)
            excelwb = Nothing
            excelApp.Quit()
            excelApp = Nothing
        End If
        Thread.CurrentThread.CurrentCulture = culture

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        SaveB()
    End Sub
    ''' <summary>
    ''' Turns a 1-based column number into an Excel column letter of one or two characters. Numbers
    ''' above 256 show a message box and return Nothing.
    ''' </summary>
    Public Function ExcelColName(ByVal Col As Integer) As String
        If Col < 0 Or Col > 256 Then
            MsgBox("Invalid Argument", MsgBoxStyle.Critical)
            Return Nothing
        End If
        ' For 1 to 26 the letter is Chr(Col + 64), so 9 gives "I".
        If Col <= 26 Then
            ExcelColName = Chr(Col + 64)
        Else
            ' Past 26 the number is split into two letters: 28 gives remainder 2 and factor 1,
            ' which is "AB". A remainder of 0 means the last letter is Z, so 52 becomes remainder
            ' 26 and factor 1, which is "AZ".
            Dim mRemainder As Short = Col Mod 26
            Dim mFactor As Short = Math.Floor(Col / 26)
            If mRemainder = 0 Then
                mRemainder = 26
                mFactor = mFactor - 1
            End If
            ExcelColName = Chr(mFactor + 64) & Chr(mRemainder + 64)
        End If
    End Function


    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' While sabt_form is True the import is blocked and no file dialog opens.
        If sabt_form = True Then
            Exit Sub
        End If


        Try


            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try

        With Me.OpenFileDialog1


            ' Both .xls and .xlsx are offered. ImportExcellData later picks the OLE DB extended
            ' properties from the extension.
            .Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; "
            .FilterIndex = 1

        End With

        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim file_xl As System.IO.FileInfo
            file_xl = New System.IO.FileInfo(Me.OpenFileDialog1.FileName)
            ' The splash form gets mode 11 before it is shown modally. The chosen path stays in
            ' OpenFileDialog1.FileName, which ImportExcellData reads.
            SplashScreen1.noe = 11
            SplashScreen1.ShowDialog()
        End If

    End Sub


    Public Sub ImportExcellData()
        ' vezn scales every imported amount. At 1 the multiplications and the division below leave
        ' the amounts unchanged.
        Dim vezn As Integer = 1

        ' Excel 12.0 Xml is used for .xlsx and Excel 8.0 for other files. HDR=YES turns the first
        ' sheet row into column names, and IMEX=1 reads mixed-type columns as text.
        Dim str As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + OpenFileDialog1.FileName + "; Extended Properties='" + If(OpenFileDialog1.FileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase), "Excel 12.0 Xml", "Excel 8.0") + "; IMEX=1; HDR=YES'"

        Dim dtexcell As New DataTable

        ' The sheet named Sheet1 is tried first. If it fails, the error is swallowed and the empty
        ' table sends control to the Persian-named sheet below.
        Dim da As New System.Data.OleDb.OleDbDataAdapter("Select * From [Sheet1$]", str)
        Try
            da.Fill(dtexcell)
        Catch ex As Exception

        End Try
        If dtexcell.Rows.Count < 1 Then

            da = New System.Data.OleDb.OleDbDataAdapter("Select * From [مصوب درآمد$]", str)
            Try
                da.Fill(dtexcell)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try

        End If

        Try
            Dim SqlComm_model As New SqlClient.SqlCommand
            Dim dtgetDaramad_saderati As New DataTable
            SqlComm_model.Connection = setcon()
            ' The loop starts at 1 because, with HDR=YES, row 0 of the table is the Persian title
            ' row that SaveA writes under the English keys.
            For i = 1 To dtexcell.Rows.Count - 1 Step 1
                ' Column 0 holds the code, with "," and the Arabic comma "،" removed before Val,
                ' so "1,024" is read as 1024. NoeMali 3 looks the code up under code_g 6, and
                ' NoeMali 1 looks it up under code_g 7.
                If set_narmafzar.NoeMali = 3 Then

                    dtgetDaramad_saderati = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and code_h=" & Val(dtexcell.Rows(i).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_g=6", ClsFunction.DataType.DataTable)

                End If

                If set_narmafzar.NoeMali = 1 Then

                    dtgetDaramad_saderati = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and code_h=" & Val(dtexcell.Rows(i).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_g=7", ClsFunction.DataType.DataTable)

                End If

                ' A row whose code matches no account is skipped entirely, so it is neither
                ' inserted nor updated.
                If dtgetDaramad_saderati.Rows.Count > 0 Then
                    Try
                        Dim dtCHekbudjeDaramad As New DataTable

                        ' This checks whether a budget row already exists for the five account
                        ' codes found above, within the current unit and year.
                        dtCHekbudjeDaramad = objDbfunctions.FunQry(" select * from   budje_pishnahadi_daramad  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " and code_g=" & Val(dtgetDaramad_saderati.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Val(dtgetDaramad_saderati.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Val(dtgetDaramad_saderati.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Val(dtgetDaramad_saderati.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Val(dtgetDaramad_saderati.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", "")), ClsFunction.DataType.DataTable)

                        Dim SqlComm_b_p_d As New SqlClient.SqlCommand

                        SqlComm_b_p_d.Connection = setcon()
                        ' The insert only runs when the approved amount in column 8 of the same
                        ' Excel row is above zero.
                        If Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) > 0 Then

                            If dtCHekbudjeDaramad.Rows.Count < 1 Then
                                SqlComm_b_p_d.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @mab_p_v_g_dore_gabl, @mab_p_b_m_dore_gabl, @mab_p_v_g_sa_mabna_baravord, @mab_p_v_g_noh_mabna_baravord, @mab_boje_p, @sahm_jari)"
                                SqlComm_b_p_d.CommandType = CommandType.Text
                                SqlComm_b_p_d.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_g", Val(dtgetDaramad_saderati.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")))
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_k", Val(dtgetDaramad_saderati.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")))
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_m", Val(dtgetDaramad_saderati.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")))
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_t", Val(dtgetDaramad_saderati.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")))
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_t2", Val(dtgetDaramad_saderati.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", "")))
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_a", set_data.code_a)
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_b", set_data.code_b)
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_da", set_data.code_da)
                                SqlComm_b_p_d.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                SqlComm_b_p_d.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                SqlComm_b_p_d.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", 0)
                                SqlComm_b_p_d.Parameters.AddWithValue("@mab_p_b_m_dore_gabl", 0)
                                SqlComm_b_p_d.Parameters.AddWithValue("@mab_p_v_g_sa_mabna_baravord", 0)
                                SqlComm_b_p_d.Parameters.AddWithValue("@mab_p_v_g_noh_mabna_baravord", 0)
                                SqlComm_b_p_d.Parameters.AddWithValue("@mab_boje_p", 0)
                                SqlComm_b_p_d.Parameters.AddWithValue("@sahm_jari", 0)
                                Try
                                    SqlComm_b_p_d.ExecuteNonQuery()

                                Catch ex As Exception
                                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                                End Try

                            End If
                        End If

                    Catch ex As Exception

                    End Try
                    ' The separator-free amount is written back into the table, so later reads of
                    ' column 8 get the cleaned text.
                    dtexcell.Rows(i).Item(8) = dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")



                    ' For NoeMali other than 3, all three amount columns get amount × vezn. For
                    ' NoeMali 3, mab_boje_m gets the rounded amount ÷ vezn. With vezn = 1, "2،500"
                    ' stores 2500 in all three columns either way.
                    If set_narmafzar.NoeMali <> 3 Then
                        SqlComm_model.CommandText = " update budje_pishnahadi_daramad set DateSabt=@DateSabt ,mab_boje_m=" & Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) * vezn & " ,mab_boje_motamem=" & Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) * vezn & ",mab_boje_motamem_p=" & Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) * vezn & "  where code_a=@code_a   and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & " and code_g=" & Trim(dtgetDaramad_saderati.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Trim(dtgetDaramad_saderati.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Trim(dtgetDaramad_saderati.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Trim(dtgetDaramad_saderati.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Trim(dtgetDaramad_saderati.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", ""))
                    Else

                        SqlComm_model.CommandText = " update budje_pishnahadi_daramad set DateSabt=@DateSabt ,mab_boje_m=" & Math.Round(Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) / vezn) & ",mab_boje_motamem=" & Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) * vezn & " ,mab_boje_motamem_p=" & Val(dtexcell.Rows(i).Item(8).ToString.Replace(",", "").Replace("،", "")) * vezn & "   where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & " and code_g=" & Trim(dtgetDaramad_saderati.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Trim(dtgetDaramad_saderati.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Trim(dtgetDaramad_saderati.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Trim(dtgetDaramad_saderati.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Trim(dtgetDaramad_saderati.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", ""))
                    End If
                    SqlComm_model.CommandType = CommandType.Text
                    ' The same command object is reused for every row, so its parameters are
                    ' cleared before the same names are added again.
                    SqlComm_model.Parameters.Clear()
                    SqlComm_model.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    SqlComm_model.Parameters.AddWithValue("@code_a", set_data.code_a)
                    SqlComm_model.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    SqlComm_model.Parameters.AddWithValue("@code_b", set_data.code_b)
                    SqlComm_model.Parameters.AddWithValue("@code_da", set_data.code_da)
                    SqlComm_model.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    ' The update runs for every matched row. When the amount is zero and no budget
                    ' row existed, it matches no row and changes nothing.
                    SqlComm_model.ExecuteNonQuery()

                End If



            Next

        Catch ex As Exception
            ' An exception here stops the loop, so rows after the failing one are not imported.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        ' The grid and totals are refreshed after the loop whether it finished or stopped on an
        ' error.
        dg_show()
        set_jammablag()

    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ExportToExcelKoli(DataGridView1, "")
    End Sub
End Class
