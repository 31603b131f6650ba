' Manages the signature images kept for one user code, which it takes from another open form. It
' lists that user's rows of amza_karbar_dabirkhane in the grid. The operator can load, scan,
' rotate, zoom and crop an image, then save it with a description, a start date, an end date and
' an active flag. Selecting a grid row copies it into the editors, so the next save updates that
' row; reset reloads the grid with nothing selected, so the next save inserts a row with the next
' id. An insert first closes the user's open periods, in the same transaction.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Public Class Frm_Emza

    ''' <summary>
    ''' Zoom baseline width, set by set_pic or set_pic1 after an image is placed; the slider adds
    ''' its offset to this width.
    ''' </summary>
    Dim h_wide As Integer
    ''' <summary>
    ''' Image that slider value 50 refits through set_pic1; ToolStripButton3 replaces it with the
    ''' cropped image.
    ''' </summary>
    Dim mg As Image
    ''' <summary>
    ''' Used by sabt for its lookups; dg_show and max_code declare their own local tables with the
    ''' same name.
    ''' </summary>
    Dim dt As New DataTable

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F2 clears the editors and reloads the grid, F5 deletes the selected row and F4 saves, the
    ''' same as the toolbar buttons.
    ''' </summary>
    Private Sub Frm_Emza_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then reset()
        If e.KeyCode = Keys.F5 Then delete()
        If e.KeyCode = Keys.F4 Then sabt()
    End Sub
    ''' <summary>
    ''' Columns are bound by position, and other methods read cells by these positions: 0 to 3
    ''' refill the editors, 4 holds the image bytes and 5 holds the id used for update and delete.
    ''' </summary>
    Private Sub dg_show()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_Sys("SELECT  sharh,date_shore,date_payan,g_faal,amza,id" & "   FROM  amza_karbar_dabirkhane " & _
                            "where code_karbar='" & Val(t1.Text) & "' order by id ", DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "sharh"
        DataGridView1.Columns(1).DataPropertyName = "date_shore"
        DataGridView1.Columns(2).DataPropertyName = "date_payan"
        DataGridView1.Columns(3).DataPropertyName = "g_faal"
        DataGridView1.Columns(4).DataPropertyName = "amza"
        DataGridView1.Columns(5).DataPropertyName = "id"

        ' Clearing the current cell and the row selection leaves SelectedRows empty after a
        ' reload, so sabt treats the next save as an insert; each step is wrapped because it can
        ' throw when the grid has no rows.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The grid reloads before the editors are cleared, so the form is left with no selected row
    ''' and no image, ready for a new entry.
    ''' </summary>
    Private Sub reset()
        dg_show()
        t4.Text = ""
        t5.Clear()
        t6.Clear()

        c1.Checked = False
        crobPictureBox.Image = Nothing
        t4.Focus()
    End Sub

    ''' <summary>
    ''' t1, t2 and t3 are copied from Frm_tarif_karbar_dabirkhane1, which must already hold the
    ''' user's values; the value in t1 selects the rows in every query on this form.
    ''' </summary>
    Private Sub Frm_Emza_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle11 As New DataGridViewCellStyle()

        dataGridViewCellStyle11.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle11

        t1.Text = Trim(Frm_tarif_karbar_dabirkhane1.TextBox1.Text)
        t2.Text = Trim(Frm_tarif_karbar_dabirkhane1.TextBox2.Text)
        t3.Text = Trim(Frm_tarif_karbar_dabirkhane1.t7.Text)
        reset()

    End Sub
    ''' <summary>
    ''' Enter or Down moves through t4, t5, t6 and then the save button; Handled is set so the key
    ''' does no other work in the box.
    ''' </summary>
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            t5.Focus()
        End If
    End Sub
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            t5.Focus()
        End If
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            t4.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            t5.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Clearing FileName first keeps the dialog from proposing the previously chosen file.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception
        End Try
        With OpenFileDialog1
            .Filter = "jpegs|*.jpg|bitmaps|*.bmp|gifs|*.gif|png|*.png" 'filetype controls 
            .FilterIndex = 1
            .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim oldImage As Image = crobPictureBox.Image
            ' The file image is copied into a new Bitmap and disposed, so the file on disk is
            ' released while the copy stays on screen.
            Using fileImage As Image = Image.FromFile(OpenFileDialog1.FileName)
                crobPictureBox.Image = New Bitmap(fileImage)
            End Using
            ' The old image is disposed unless it is the same instance as the preview;
            ' ToolStripButton3 shares one instance between both boxes.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PreviewPictureBox.Image Then oldImage.Dispose()
            set_pic(crobPictureBox.Image)
        End If
    End Sub
    ''' <summary>
    ''' Fits the image to the panel width and keeps its aspect ratio. A 1000x500 image in a
    ''' 358-pixel-wide panel becomes 358x179. The result is kept in h_wide as the zoom
    ''' baseline, and mg keeps the image for slider value 50.
    ''' </summary>
    Sub set_pic1(ByVal im As Image)
        Dim oSize As Image
        Try
            Panel1.AutoScroll = False
            With crobPictureBox
                .SizeMode = PictureBoxSizeMode.Zoom
                oSize = im
                .Height = (oSize.Height * Panel1.ClientSize.Width) / oSize.Width
                .Width = Panel1.ClientSize.Width
                If .Height > Panel1.ClientSize.Height Then .Width -= SystemInformation.VerticalScrollBarWidth
                .Image = oSize
            End With
            Panel1.AutoScroll = True
        Catch ex As Exception
        End Try
        h_wide = crobPictureBox.Width
        mg = im
    End Sub

    ''' <summary>
    ''' With AutoSize the box takes the image's own size, so h_wide becomes the image's pixel width
    ''' and zoom starts from full size.
    ''' </summary>
    Sub set_pic(ByVal im As Image)
        crobPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        h_wide = crobPictureBox.Width
        mg = im
    End Sub

    ''' <summary>
    ''' The Scan folder under the program directory is emptied first, so the a0.jpg that is loaded
    ''' afterwards can only come from this scan.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim handler As New TwainHandler
        Try
            For Each f As String In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory & "Scan")
                IO.File.Delete(f)
            Next
        Catch ex As Exception
        End Try
        handler.FilePath = AppDomain.CurrentDomain.BaseDirectory & "Scan\" & "a.jpg"
        handler.Refresh()
        handler.ShowIcon = True
        Dim tedad_scan As Integer = 0
        Try
            ' tedad_scan stays 0 if scanning throws, so a failed scan shows the error message. Only a0.jpg
            ' is loaded, whatever the count.
            tedad_scan = handler.ScanImages(AppDomain.CurrentDomain.BaseDirectory & "Scan\" & "a", "jpg").Count
        Catch ex As Exception

        End Try

        If tedad_scan < 1 Then
            ShowMessage(1, "اسکنر دچار مشکل می باشد لطفا سیستم را ریست نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            crobPictureBox.Load(AppDomain.CurrentDomain.BaseDirectory & "Scan\" & "a0.jpg")
            set_pic1(crobPictureBox.Image)
        End If
    End Sub

    ''' <summary>
    ''' The bitmap is rotated in place and assigned back so the box repaints; without an image the
    ''' cast or the call throws and the click does nothing.
    ''' </summary>
    Private Sub Chap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chap.Click
        Try
            Dim bit As Bitmap = crobPictureBox.Image
            bit.RotateFlip(RotateFlipType.Rotate270FlipNone)
            crobPictureBox.Image = bit
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Rast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rast.Click
        Try
            Dim bit As Bitmap = crobPictureBox.Image
            bit.RotateFlip(RotateFlipType.Rotate90FlipNone)
            crobPictureBox.Image = bit
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Value 50 refits the saved image mg to the panel width; any other value resizes the box from
    ''' h_wide.
    ''' </summary>
    Private Sub Slider1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Slider1.ValueChanged
        Try
            If Slider1.Value = 50 Then
                set_pic1(mg)
            Else
                ' Each step away from 50 adds 10 pixels of width, and the height follows the
                ' image's aspect ratio. A 358-wide baseline for a 1000x500 image at value 60 gives
                ' 458x229.
                Dim w As Integer = h_wide + (Slider1.Value - 50) * 10
                ' If the box has no image this line throws, and the Catch leaves the size
                ' unchanged.
                crobPictureBox.Size = New Size(w, CInt(w * crobPictureBox.Image.Height / crobPictureBox.Image.Width))
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    ''' <summary>
    ''' The row to delete is found by the user code in t1 together with the id in the current row's
    ''' sixth cell.
    ''' </summary>
    Private Sub delete()
        If DataGridView1.SelectedRows.Count < 1 Then
            ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If ShowMessage(1, " آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        objDbfunctions.FunQry_Sys("delete  FROM  amza_karbar_dabirkhane " & _
                            "where code_karbar='" & Val(t1.Text) & "' and id='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' ", DataType.DataTable)
        reset()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        delete()
    End Sub

    ''' <summary>
    ''' Returns one more than the user's highest id. A user with no rows gets a NULL maximum, whose
    ''' text is empty, so Val gives 0 and the result is 1; a highest id of 7 gives 8.
    ''' </summary>
    Private Function max_code() As Integer

        Dim tempmax As Integer = 1
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_Sys("select max(id)  FROM  amza_karbar_dabirkhane " & _
                            "where code_karbar='" & Val(t1.Text) & "'", DataType.DataTable)

        If dt.Rows.Count > 0 Then
            tempmax = Val(dt.Rows(0).Item(0).ToString) + 1
        End If

        Return tempmax
    End Function

    Private Sub sabt()

        Try
            ' The connection is opened here because the insert, the update and BeginTransaction
            ' below all run directly on con_Sys.
            If con_Sys.State = ConnectionState.Closed Then con_Sys.Open()
        Catch ex As Exception
        End Try
        dt = objDbfunctions.FunQry_Sys(" SELECT code_p,code  FROM vorod_dabirkhane where code='" & Val(t1.Text) & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "کاربر فوق حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim pic As Image
        If crobPictureBox.Image Is Nothing Then
            ShowMessage(1, "امضا مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The start date is required and must give a valid date once passed through
        ' shamsi_to_miliadi.tabdil; an empty end date is allowed and means an open period.
        If Not IsDate(shamsi_to_miliadi.tabdil(t5.Text)) Then
            ShowMessage(1, "لطفا تاریخ شروع را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Focus()
            Exit Sub
        End If

        If Not IsDate(shamsi_to_miliadi.tabdil(t6.Text)) And (Trim(t6.Text) <> "") Then
            ShowMessage(1, "لطفا تاریخ پایان را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t6.Focus()
            Exit Sub
        End If

        ' The dates are compared as text. This orders them correctly when both have the fixed
        ' width that the TextChanged handlers produce, for example "1402/01/05" against
        ' "1402/02/01".
        If (Trim(t6.Text) < Trim(t5.Text) And (Trim(t6.Text) <> "")) Then
            ShowMessage(1, "تاریخ پایان از تاریخ شروع کوچگتر است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t6.Focus()
            Exit Sub
        End If

        ' When editing a selected row, that row is excluded so it does not count as an overlap
        ' with itself.
        Dim sane As String = ""
        If DataGridView1.SelectedRows.Count = 1 Then
            sane = " and  id <> '" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' "
        End If

        ' Any other row of this user whose start or end date is on or after the new start blocks
        ' the save, so each new period must begin after all earlier dates.
        dt = objDbfunctions.FunQry_Sys("select id from amza_karbar_dabirkhane " & _
            "where code_karbar='" & Val(t1.Text) & "' " & sane & _
            " and (date_payan >= '" & Replace(Trim(t5.Text), "'", "''") & "' or  date_shore >= '" & Replace(Trim(t5.Text), "'", "''") & "' )", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "تاریخ در محدوده تاریخ های قبلی می باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Focus()
            Exit Sub
        End If

        If ShowMessage(1, " آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        pic = crobPictureBox.Image
        Dim bmp As New Bitmap(pic)
        ' The old temp file is deleted first, so a failed Save cannot leave a stale file from an
        ' earlier save to be read as this image.
        Try
            IO.File.Delete(Frm_vorod.buffer + "\" + "aa.png")
        Catch ex As Exception
        End Try


        Try
            ' The image is re-encoded as PNG through a file in Frm_vorod.buffer, and the file's
            ' bytes become the @amza parameter.
            bmp.Save(Frm_vorod.buffer + "\" + "aa.png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try

        Dim arrImage() As Byte
        Try
            arrImage = IO.File.ReadAllBytes(Frm_vorod.buffer + "\" + "aa.png")
        Catch ex As Exception
            ShowMessage(1, "لطفا تصویر مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Dim cmd As New SqlCommand
        cmd.Connection = con_Sys

        ' The next id is computed before branching but is only passed as a parameter on the insert
        ' path.
        Dim code_max As Integer = max_code()
        Dim closeCmd As SqlCommand = Nothing
        Dim tran As SqlTransaction = Nothing
        ' No selected row means a new record. Its start date is moved back one day in the
        ' converted calendar, then split into year, month and day for MiladiToShamsi.tabdil, which
        ' gives the end date for the periods still open.
        If DataGridView1.SelectedRows.Count < 1 Then
            Dim zz As Date = CDate(shamsi_to_miliadi.tabdil(t5.Text)).AddDays(-1)
            Dim Year As Integer = zz.Year
            Dim mh As Date = CDate(shamsi_to_miliadi.tabdil(t5.Text)).AddDays(-1)
            Dim Month As Integer = mh.Month
            Dim rz As Date = CDate(shamsi_to_miliadi.tabdil(t5.Text)).AddDays(-1)


            Dim tarikh_payan As String = MiladiToShamsi.tabdil(Year, Month, rz.Day)

            ' Closes every open period of this user before the insert runs, in the same
            ' transaction, so a failed insert leaves the period open.
            closeCmd = New SqlCommand("update amza_karbar_dabirkhane set date_payan='" & tarikh_payan & "' " & _
                "where code_karbar='" & Val(t1.Text) & "' and  (date_payan='' or date_payan is null) ", con_Sys)
            cmd.CommandText = "insert into amza_karbar_dabirkhane (code_karbar, id, sharh, date_shore, date_payan, g_faal, amza)" & _
                "values(@code_karbar, @id, @sharh, @date_shore, @date_payan, @g_faal, @amza)"
            cmd.Parameters.AddWithValue("@code_karbar", Trim(t1.Text))
            cmd.Parameters.AddWithValue("@id", code_max)
        Else
            ' With one row selected the save updates that row, found by the user code and the id
            ' in the current row's sixth cell.
            cmd.CommandText = " update amza_karbar_dabirkhane set  sharh=@sharh, date_shore=@date_shore, date_payan=@date_payan, " & _
                " g_faal=@g_faal, amza=@amza where code_karbar='" & Val(t1.Text) & "' and id='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "'"
            cmd.CommandType = CommandType.Text
        End If

        ' These parameters are shared by the insert and the update; the values are trimmed so they
        ' match how the grid and the comparisons read them.
        cmd.Parameters.AddWithValue("@sharh", Trim(t4.Text))
        cmd.Parameters.AddWithValue("@date_shore", Trim(t5.Text))
        cmd.Parameters.AddWithValue("@date_payan", Trim(t6.Text))
        cmd.Parameters.AddWithValue("@g_faal", c1.Checked)
        cmd.Parameters.AddWithValue("@amza", arrImage)


        Try
            ' A transaction is opened only on the insert path, so the closing update and the
            ' insert commit or roll back together; an update runs alone.
            If closeCmd IsNot Nothing Then
                tran = con_Sys.BeginTransaction()
                closeCmd.Transaction = tran
                cmd.Transaction = tran
                closeCmd.ExecuteNonQuery()
            End If
            cmd.ExecuteNonQuery()
            If tran IsNot Nothing Then tran.Commit()
        Catch ey As Exception
            Try
                If tran IsNot Nothing Then tran.Rollback()
            Catch ex As Exception
            End Try
            ShowMessage(1, "اطلاعات فوق صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        reset()

    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Only a single selected row is loaded, so clicking into the grid turns the next save into an
    ''' update of that row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If DataGridView1.SelectedRows.Count = 1 Then

                t4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                t5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                t6.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)

                c1.Checked = DataGridView1.CurrentRow.Cells(3).Value


                ' The bytes in the image column are decoded into an image; the stream stays open
                ' because Image.FromStream needs it for as long as the image lives. Bad or empty
                ' bytes clear the image instead.
                Try
                    Dim Buffer() As Byte
                    Dim imageSourceStream As System.IO.MemoryStream
                    Dim imageForControl As System.Drawing.Image
                    Buffer = DataGridView1.CurrentRow.Cells(4).Value
                    imageSourceStream = New IO.MemoryStream(Buffer)
                    imageForControl = Image.FromStream(imageSourceStream)
                    crobPictureBox.Image = imageForControl
                Catch ex As Exception
                    crobPictureBox.Image = Nothing
                End Try
                ' The zoom baseline and reference image are reset to the loaded image, or to
                ' Nothing when decoding failed.
                set_pic(crobPictureBox.Image)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The typed digits are reformatted as a date: "14020105" becomes "1402/01/05". Setting Text
    ''' raises this event again, but formatting the same digits gives the same text, so the second
    ''' pass makes no further change.
    ''' </summary>
    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If Trim(t5.Text) <> "//" And Trim(t5.Text) <> "" Then
            t5.Text = Format(Val(Replace(t5.Text, "/", "")), "####/##/##")
            t5.SelectionStart = Len(t5.Text)
        Else
            ' An input that formats to bare slashes or nothing, such as no digits at all, is
            ' cleared so that sabt sees an empty date.
            t5.Clear()

        End If
    End Sub
    ''' <summary>
    ''' t6 is formatted the same way as t5, so the text comparison in sabt compares strings of the
    ''' same shape.
    ''' </summary>
    Private Sub t6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        If Trim(t6.Text) <> "//" And Trim(t6.Text) <> "" Then
            t6.Text = Format(Val(Replace(t6.Text, "/", "")), "####/##/##")
            t6.SelectionStart = Len(t6.Text)
        Else
            t6.Clear()

        End If
    End Sub

    Public cropPen As Pen
    Public cropPenSize As Integer = 1
    Public cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public cropPenColor As Color = Color.Red
    ''' <summary>
    ''' A left press records the drag start and resets the size; the pen is recreated each time, and
    ''' the previous pen is disposed.
    ''' </summary>
    Private Sub crobPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles crobPictureBox.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                cropX = e.X : cropY = e.Y : cropWidth = 0 : cropHeight = 0
                If cropPen IsNot Nothing Then cropPen.Dispose()
                cropPen = New Pen(cropPenColor, cropPenSize)
                cropPen.DashStyle = Drawing2D.DashStyle.DashDotDot
                Me.Cursor = Cursors.Cross
            End If
            crobPictureBox.Refresh()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Refresh erases the rectangle drawn on the last move before the new one is drawn straight
    ''' onto the control surface; the outline is never stored, so any repaint removes it.
    ''' </summary>
    Private Sub crobPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles crobPictureBox.MouseMove
        Try
            If crobPictureBox.Image Is Nothing Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                crobPictureBox.Refresh()
                cropWidth = e.X - cropX
                cropHeight = e.Y - cropY
                Using g As Graphics = crobPictureBox.CreateGraphics
                    g.DrawRectangle(cropPen, cropX, cropY, cropWidth, cropHeight)
                End Using

            End If
        Catch ex As Exception
            If Err.Number = 5 Then Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Drag state shared by the mouse handlers: MouseDown sets the start point, MouseMove updates
    ''' the size and MouseUp crops with them.
    ''' </summary>
    Dim cropX As Integer, cropY As Integer, cropWidth As Integer, cropHeight As Integer
    Dim oCropX As Integer, oCropY As Integer
    Dim cropBitmap As Bitmap
    Private Sub crobPictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles crobPictureBox.MouseUp
        Try
            Me.Cursor = Cursors.Default
            Try

                ' A click without a rightward drag gives a width below 1, and nothing is cropped.
                ' An upward drag gives a negative height, which makes the Bitmap constructor
                ' throw, and the Catch ignores it.
                If cropWidth < 1 Then Exit Sub

                Dim cropedArea As Rectangle = New Rectangle(cropX, cropY, cropWidth, cropHeight)
                ' Define bitmap object to hold original image 
                Dim b As New Bitmap(crobPictureBox.Image, crobPictureBox.Width, crobPictureBox.Height)
                ' Define bitmap object to hold cropped image. 
                cropBitmap = New Bitmap(cropWidth, cropHeight)
                Dim g_dest As Graphics = Graphics.FromImage(cropBitmap)
                ' Set picture quality. 
                g_dest.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g_dest.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                g_dest.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                ' Crop the image. 
                g_dest.DrawImage(b, 0, 0, cropedArea, GraphicsUnit.Pixel)
                g_dest.Dispose()
                b.Dispose()
                PreviewPictureBox.Image = cropBitmap

            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the main image with the cropped preview, shown at its own size. Both boxes then
    ''' hold the same instance, and mg now refers to the cropped image for slider value 50.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        crobPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        crobPictureBox.Image = PreviewPictureBox.Image
        mg = PreviewPictureBox.Image
    End Sub
End Class
