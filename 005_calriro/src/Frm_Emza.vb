Option Compare Text
Public Class Frm_Emza
    ''' <summary>
    ''' Callers set these fields before showing the form. cod and the shared set_data codes pick one
    ''' amzakonadegan row. When alldeh is True, sabt and delete match on amzakonade plus the
    ''' date_as/date_ta pair instead.
    ''' </summary>
    Public cod As String = "0", date_as As String = "", date_ta As String = "", amzakonade As String = "", alldeh As Boolean = False
    Dim h_wide As Integer
    Dim mg As Image
    Dim TW As Twain
    Dim dt As New DataTable
    Dim tempCnt As Boolean
    Dim bm_dest As Bitmap
    Dim bm_source As Bitmap
    Dim i As Short = 0
    Private cropX As Integer, cropY As Integer ' Position of the cropping
    Private cropWidth As Integer, cropHeight As Integer ' Size of the cropping
    Private oCropX As Integer, oCropY As Integer ' Position of the opposite corner related to the aspect ratio
    Private cropBitmap As Bitmap ' The image that is cropped
    ''' <summary>
    ''' Rebuilt on each left MouseDown with a DashDotDot style, so cropDashStyle has no effect on
    ''' the drawn rectangle.
    ''' </summary>
    Public cropPen As Pen ' The drawing pen

    ' User defined settings
    Public cropPenSize As Integer = 1 ' Size of the pen that draws the crop
    Public cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid ' Style of the drawing of the crop
    Public cropPenColor As Color = Color.Red ' Color of the drawing of the crop
    Dim tmppoint As Point ' Temporary point (this point store the old mouse position)


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shortcut keys: Esc closes the form, F2 calls reset, F5 calls delete and F4 calls sabt. Keys
    ''' typed while a child control has focus reach this handler only when the form's KeyPreview is
    ''' on.
    ''' </summary>
    Private Sub Frm_Emza_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            reset()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
    End Sub

    Private Sub dg_show()

    End Sub

    Private Sub reset()
    End Sub

    ''' <summary>
    ''' Loads the stored amza image for the row matched by cod and the five set_data codes, then
    ''' shows it. Each value has its single quotes doubled so that an apostrophe stays inside its
    ''' SQL string literal. If no row matches, Rows(0) throws. If the column holds DBNull, the cast
    ''' to Byte() throws. Either way the box is left empty. The MemoryStream is not closed, because
    ''' GDI+ needs the stream to stay open for as long as an image made by Image.FromStream is in
    ''' use.
    ''' </summary>
    Private Sub Frm_emza_shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            Try
                Dim dt1 As New DataTable
                dt1 = modPublic.objDbfunctions.FunQry(" SELECT amza from amzakonadegan  where code ='" & Replace(cod, "'", "''") & "' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                Dim arr() As Byte = CType(dt1.Rows(0).Item(0), Byte())
                Dim ms As New System.IO.MemoryStream(arr)
                Dim rasm As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                crobPictureBox.Image = rasm
            Catch ex As Exception
                crobPictureBox.Image = Nothing
            End Try
            ' set_pic only changes SizeMode, so passing Nothing here is harmless.
            set_pic(crobPictureBox.Image)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try
        With Me.OpenFileDialog1
            ' FilterIndex 1 makes the JPEG entry the default. The filter list has four entries.
            .Filter = "jpegs|*.jpg|bitmaps|*.bmp|gifs|*.gif|png|*.png"
            .FilterIndex = 1
            .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Image.FromFile keeps the file locked until the image is disposed. This is one reason
            ' sabt copies the image before saving.
            crobPictureBox.Image = Image.FromFile(OpenFileDialog1.FileName)
            set_pic(crobPictureBox.Image)
        End If
    End Sub
    ''' <summary>
    ''' Fits the image to Panel1's client width and keeps its aspect ratio. For example, a 1000 x
    ''' 500 image in a 400-wide panel gets a height of 400 * 500 / 1000 = 200. When that height is
    ''' taller than the panel, the scroll-bar width is subtracted so the vertical scroll bar doesn't
    ''' cover the image. AutoScroll is off while sizing and back on afterwards, so the scroll bars
    ''' follow the final size. If im is Nothing, the sizing throws and is ignored, but h_wide and mg
    ''' are still set.
    ''' </summary>
    Public Sub set_pic1(ByVal im As Image)

        Try
            Dim img As Image
            Panel1.AutoScroll = False
            With crobPictureBox
                .SizeMode = PictureBoxSizeMode.Zoom
                img = im
                .Height = (img.Height * Panel1.ClientSize.Width) / img.Width
                .Width = Panel1.ClientSize.Width
                If .Height > Panel1.ClientSize.Height Then
                    .Width -= SystemInformation.VerticalScrollBarWidth
                End If
                .Image = img
            End With
            Panel1.AutoScroll = True
        Catch ex As Exception

        End Try
        ' This width is the zoom baseline for Slider1, and mg is the image that value 50
        ' restores.
        h_wide = crobPictureBox.Width
        mg = im
    End Sub

    ''' <summary>
    ''' The image argument isn't read. AutoSize makes the box take the natural size of whatever
    ''' Image it already holds.
    ''' </summary>
    Public Sub set_pic(ByVal im As Image)

        crobPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
    End Sub

    ''' <summary>
    ''' Empties the Scan folder under the application directory so files from an earlier scan can't
    ''' be picked up. It then scans with the base name "a" and loads a0.jpg as the first page. If
    ''' the folder is missing, GetFiles throws and the clearing is skipped silently.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim scr As New TwainHandler

        Try
            For Each f As String In IO.Directory.GetFiles(System.AppDomain.CurrentDomain.BaseDirectory & "Scan")
                IO.File.Delete(f)
            Next

        Catch ex As Exception

        End Try

        scr.FilePath = System.AppDomain.CurrentDomain.BaseDirectory & "Scan\a.jpg"

        scr.Refresh()
        scr.ShowIcon = True
        Dim o As Integer = 0
        Try
            o = scr.ScanImages(System.AppDomain.CurrentDomain.BaseDirectory & "Scan\a", "jpg").Count
        Catch ex As Exception
        End Try
        ' Zero pages, or an exception from ScanImages, both leave o at 0. That shows the scanner
        ' error and stops before Load can fail on a missing a0.jpg.
        If Not o >= 1 Then
            Pmsgbox.ShowMessage(1, "اسکنر دچار مشکل می باشد لطفا سیستم را ریست نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        crobPictureBox.Load(System.AppDomain.CurrentDomain.BaseDirectory & "Scan\a0.jpg")


        ' After a scan, mg becomes this same Image object. Rotations done later by Chap and Rast
        ' change it in place, so returning the slider to 50 keeps those rotations.
        Me.set_pic1(crobPictureBox.Image)


    End Sub
    ''' <summary>
    ''' RotateFlip rotates the bitmap object in place, and assigning it back makes the box repaint
    ''' it. Rotate270 here and Rotate90 in Rast give counter-clockwise and clockwise quarter turns.
    ''' With no image, the call throws and nothing happens.
    ''' </summary>
    Private Sub Chap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chap.Click
        Try
            Dim Picture As Bitmap = crobPictureBox.Image
            Picture.RotateFlip(RotateFlipType.Rotate270FlipNone)
            crobPictureBox.Image = Picture
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Rast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rast.Click
        Try
            Dim Picture As Bitmap = crobPictureBox.Image
            Picture.RotateFlip(RotateFlipType.Rotate90FlipNone)
            crobPictureBox.Image = Picture
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A value of 50 goes back to the panel-fitted layout of mg. Any other value scales from
    ''' h_wide, and the height is rounded by CInt. With no image loaded, the division throws and the
    ''' change is ignored.
    ''' </summary>
    Private Sub Slider1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slider1.ValueChanged
        Try
            If Slider1.Value = 50 Then
                set_pic1(mg)

            Else

                ' Each slider step away from 50 adds or removes 10 pixels of width, and the height
                ' follows the image's aspect ratio. A 358-wide base for a 1000 x 500 image at value
                ' 60 becomes 458 x 229.
                Dim w As Integer = h_wide + (Slider1.Value - 50) * 10
                crobPictureBox.Size = New Size(w, CInt(w * crobPictureBox.Image.Height / crobPictureBox.Image.Width))

            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        reset()
    End Sub

    ''' <summary>
    ''' Doesn't delete rows. It sets amza to NULL on every row that matches the same WHERE clause
    ''' sabt uses. Answering No leaves everything untouched.
    ''' </summary>
    Private Sub delete()

        If Pmsgbox.ShowMessage(1, " آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else

            Dim cmd As New SqlClient.SqlCommand
            ' ExecuteNonQuery needs the connection from setcon to be open. If the update fails for
            ' any reason, the generic error message appears and the image stays on screen.
            cmd.Connection = ClsFunction.setcon()
            ' This branch matches every row for this signatory name with the date pair, as sabt
            ' does.
            If alldeh = True Then
                cmd.CommandText = " update amzakonadegan set  amza=@amza where amzakonade=@amzakonade and   date_as =@date_as and date_ta =@date_ta   "
                ' The name and the dates are trimmed, so stray spaces around them don't stop a
                ' match. The code keys in the other branch are sent untrimmed.
                cmd.Parameters.AddWithValue("@amzakonade", Trim(amzakonade))
                cmd.Parameters.AddWithValue("@date_as", Trim(date_as))
                cmd.Parameters.AddWithValue("@date_ta", Trim(date_ta))
            Else
                cmd.CommandText = " update amzakonadegan set  amza=@amza where  code =@code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                ' If() turns Nothing into an empty string, because an ADO.NET parameter whose
                ' value is Nothing counts as not supplied and the command fails.
                cmd.Parameters.AddWithValue("@code", If(cod, ""))
                cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
                cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
                cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
                cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
                cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            End If

            ' The type is set explicitly because DBNull.Value gives AddWithValue nothing to infer
            ' the column type from.
            Dim parmo As New SqlClient.SqlParameter("@amza", SqlDbType.Image)
            parmo.Value = DBNull.Value
            cmd.Parameters.Add(parmo)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات فوق صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End Try
            ' The box is cleared only after the update succeeds.
            crobPictureBox.Image = Nothing

        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        delete()
    End Sub


    Private Function max_code() As Integer


        Dim dt As New DataTable
        Dim i As Integer = 1
        If dt.Rows.Count > 0 Then
            i = Val(dt.Rows(0).Item(0).ToString) + 1
        Else

        End If
        Return i


    End Function

    ''' <summary>
    ''' Stores the shown image as JPEG bytes in amza. It saves the image to a.jpg in
    ''' set_data.buffer, reads the file back and runs the update with the same key choice as delete.
    ''' The image shown is always re-encoded, whatever format it was loaded from.
    ''' </summary>
    Private Sub sabt()
        If crobPictureBox.Image Is Nothing Then
            Pmsgbox.ShowMessage(1, "امضا مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, " آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else

            Dim bmpSource As Image = crobPictureBox.Image
            ' Saving a copy avoids touching the displayed Image. That Image may still be tied to a
            ' locked source file or an open stream.
            Dim bmpMain As New Bitmap(bmpSource)
            ' Save to temporary location
            Try
                ' Removes the previous temporary file first. A missing file throws, and that error
                ' is ignored.
                IO.File.Delete(set_data.buffer & "\a.jpg")
            Catch ex As Exception

            End Try

            Try
                bmpMain.Save(set_data.buffer & "\a.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا تصویر مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            Finally
                ' Finally disposes the copy before either Exit Sub or the read, which also frees
                ' any hold on the written file.
                bmpMain.Dispose()
            End Try
            Dim sContents As Byte()
            Try
                sContents = System.IO.File.ReadAllBytes(set_data.buffer & "\a.jpg")
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا تصویر مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End Try

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()
            If alldeh = True Then
                cmd.CommandText = " update amzakonadegan set  amza=@amza where amzakonade=@amzakonade and   date_as =@date_as and date_ta =@date_ta  "
                cmd.Parameters.AddWithValue("@amzakonade", Trim(amzakonade))
                cmd.Parameters.AddWithValue("@date_as", Trim(date_as))
                cmd.Parameters.AddWithValue("@date_ta", Trim(date_ta))

            Else

                cmd.CommandText = " update amzakonadegan set  amza=@amza where  code =@code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                cmd.Parameters.AddWithValue("@code", If(cod, ""))
                cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
                cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
                cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
                cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
                cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))

            End If


            cmd.Parameters.AddWithValue("@amza", sContents)

            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات فوق صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End Try
            Pmsgbox.ShowMessage(1, "ثبت انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)


    End Sub

    ''' <summary>
    ''' Starts a new selection at the mouse position in the picture box's own pixel coordinates. The
    ''' size is reset to zero so an old rectangle can't be reused.
    ''' </summary>
    Private Sub crobPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles crobPictureBox.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                cropX = e.X
                cropY = e.Y
                cropWidth = 0
                cropHeight = 0

                cropPen = New Pen(cropPenColor, cropPenSize)
                cropPen.DashStyle = Drawing2D.DashStyle.DashDotDot
                Me.Cursor = Cursors.Cross
            End If
            crobPictureBox.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub crobPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles crobPictureBox.MouseMove
        Try

            If crobPictureBox.Image Is Nothing Then
                Exit Sub
            End If


            ' Refresh erases the previous outline, and a new one is drawn on the screen surface
            ' only, so the image itself is never changed. Dragging left or up gives a negative
            ' size.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                crobPictureBox.Refresh()
                cropWidth = e.X - cropX
                cropHeight = e.Y - cropY

                Using gr As Graphics = crobPictureBox.CreateGraphics()
                    gr.DrawRectangle(cropPen, cropX, cropY, cropWidth, cropHeight)
                End Using
            End If
        Catch ex As Exception
            If Err.Number = 5 Then Exit Sub


        End Try
    End Sub

    ''' <summary>
    ''' Crops in the box's display coordinates. The image is first redrawn at the box's current
    ''' size, so the rectangle covers the pixels the user saw. For example, with a 1000 x 500 image
    ''' shown at 400 x 200, a 100 x 50 drag covers 250 x 125 of the original. A click without a
    ''' drag, or a leftward drag, gives a width below 1 and is ignored. An upward drag makes the
    ''' Bitmap constructor throw, and that is swallowed.
    ''' </summary>
    Private Sub crobPictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles crobPictureBox.MouseUp
        Try
            Me.Cursor = Cursors.Default

            Try
                If cropWidth < 1 Then Exit Sub

                Dim cropRectangle As New Rectangle(cropX, cropY, cropWidth, cropHeight)

                Dim TempBMP As New Bitmap(crobPictureBox.Image, crobPictureBox.Width, crobPictureBox.Height)

                cropBitmap = New Bitmap(cropWidth, cropHeight)
                Dim g As Graphics = Graphics.FromImage(cropBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                g.DrawImage(TempBMP, 0, 0, cropRectangle, GraphicsUnit.Pixel)
                g.Dispose()
                TempBMP.Dispose()

                ' The preview keeps the cropped bitmap until ToolStripButton3 applies it.
                PreviewPictureBox.Image = Me.cropBitmap

            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies the crop: the preview image becomes the main image at its natural size. Slider value
    ''' 50 now returns to this cropped image, but h_wide stays at the old fitted width until
    ''' set_pic1 runs again.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        crobPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

        crobPictureBox.Image = PreviewPictureBox.Image

        mg = PreviewPictureBox.Image

    End Sub
End Class
