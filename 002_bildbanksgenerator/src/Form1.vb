' Lets the user page through the bmp, tiff, jpg and png pictures of one folder, mark a crop area
' with the mouse or with four track bars, and save that area into a chosen folder as png, jpeg,
' tiff or bmp, optionally scaled to a maximum width and height. retrieveFileNamesFromDirectory
' fills the filename array from ComboBoxBasePath.Text and currentPicture indexes it.
' loadAndDrawCurrentPicture reads that file into bmp, turns it by its EXIF orientation and lays it
' out through recalcPictureboxProp, which sets the scale faktor that all mouse and crop arithmetic
' divides by. The red crop frame is painted into bmp itself, so EraseCropRectangle rereads the
' file from disk and reapplies rotInfo whenever the frame must go. Path histories, the current
' index, size limits and menu choices live in a line-based settings file that saveinifile writes
' and loadIniFile reads back in the same order.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports ExifLibrary
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

''' <summary>
''' One form holds all state. The four track bars double as the crop model in bitmap pixels, and the
''' vertical bars count from the bottom, so a top-down row is always bmp.Height minus a bar value.
''' </summary>
Public Class Form1

    Const SINGLELICENSE As Boolean = True
    ''' <summary>
    ''' Picture on screen, already turned by rotInfo and possibly carrying a painted crop frame.
    ''' Each method that replaces it disposes the previous instance only after the new one has been
    ''' handed to the picture box.
    ''' </summary>
    Dim bmp As Bitmap
    Dim maxNoOfPictures As Integer = 50000
    ''' <summary>
    ''' Names only, without folder: full paths are built as ComboBoxBasePath.Text plus a name, which
    ''' is why that text is kept ending in a backslash. The VB array bound gives maxNoOfPictures + 1
    ''' slots.
    ''' </summary>
    Dim filename(maxNoOfPictures) As String
    ''' <summary>
    ''' Number of valid entries at the front of filename; slots past it may still hold names from an
    ''' earlier, longer listing.
    ''' </summary>
    Dim amountOfFilenames As Integer = 0
    ''' <summary>
    ''' Zero-based index of the shown picture. It is stored in the settings file, so after a start
    ''' it may exceed a folder that has shrunk until loadAndDrawCurrentPicture wraps it.
    ''' </summary>
    Dim currentPicture As Integer = 0
    ''' <summary>
    ''' Total clockwise turn of bmp against the file on disk, always 0, 90, 180 or 270, including
    ''' turns made from the EXIF orientation; reset to 0 on every load.
    ''' </summary>
    Dim rotInfo As Integer = 0
    ''' <summary>
    ''' Number of pictures a fast-browse button jumps, recomputed by calcFFstep before each jump and
    ''' never below 1.
    ''' </summary>
    Dim FFstep As Integer = 1
    ''' <summary>
    ''' Screen pixels per bitmap pixel, set by recalcPictureboxProp. Dividing a mouse position by it
    ''' gives bitmap pixels, and 2 / faktor is two screen pixels in bitmap units. A 4000-pixel-wide
    ''' picture shown 800 wide gives 0.2, so a click at x 100 maps to bitmap x 500.
    ''' </summary>
    Dim faktor As Double
    ''' <summary>
    ''' Recent save folders, newest first, each ending in a backslash; addToComboBoxSavePath
    ''' rebuilds ComboBoxSavePath.Items from it on every add.
    ''' </summary>
    Dim savePaths As New List(Of String)
    ''' <summary>
    ''' Recent browse folders, newest first; ComboBoxBasePath.Items is rebuilt from this list on
    ''' every add, so the two stay in step.
    ''' </summary>
    Dim basePaths As New List(Of String)
    Dim pen As New Pen(Color.Yellow)

    ''' <summary>
    ''' Loads the settings, then lists the browse folder and shows the picture the settings point
    ''' at. A missing settings file and a broken one are both repaired the same way, but only the
    ''' broken case tells the user.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Settings live in a fixed file name in the per-user application-data folder.
        Dim strAppDir As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
        Dim returnCode As Integer = loadIniFile(strAppDir & "\velretia.bbg")
        ' A failed load may already have applied some lines before it stopped, so both histories
        ' are emptied before they are reset to C:\ and a fresh file is written from the current
        ' control values.
        If returnCode <> 0 Then
            ComboBoxBasePath.Items.Clear()
            basePaths.Clear()
            ComboBoxSavePath.Items.Clear()
            savePaths.Clear()
            addToComboBoxBasePath("C:\")
            addToComboBoxSavePath("C:\")
            saveinifile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\velretia.bbg")
            If returnCode = 2 Then
                MessageBox.Show("Något är fel i Bildbanksgeneratorn initieringsfil 'velretia.bbg'. En ny skapas i " & strAppDir, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Reading the fresh file back sets the path texts, language, sorting, fast-browse and
            ' format menus through the same code a normal start uses.
            loadIniFile(strAppDir & "\velretia.bbg")
        End If
        ' currentPicture still holds the value read from the settings; loadAndDrawCurrentPicture
        ' wraps it into range if the folder now has fewer pictures.
        retrieveFileNamesFromDirectory()
        If (amountOfFilenames > 0) Then
            loadAndDrawCurrentPicture()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch, reading the folder anew on every call, so each navigation
    ''' step sees pictures added or deleted since the last one. The count is zeroed first and grown
    ''' one name at a time, and the status strip is refreshed at the end, which also switches to the
    ''' empty view when nothing was found.
    ''' </summary>
    Private Sub retrieveFileNamesFromDirectory()

        amountOfFilenames = 0

        If (Directory.Exists(ComboBoxBasePath.Text)) Then

            Dim DirInfo As New DirectoryInfo(ComboBoxBasePath.Text)
            Dim FileInfoBmp = DirInfo.GetFiles("*.bmp")
            Dim FileInfoTiff = DirInfo.GetFiles("*.tiff")
            Dim FileInfoJpeg = DirInfo.GetFiles("*.jpg")
            Dim FileInfoPng = DirInfo.GetFiles("*.png")
            Dim FileInfoBmpCaps = DirInfo.GetFiles("*.BMP")

            ' Each extension group is sorted on its own, by date with clsCompareFileInfo or else by
            ' name. The list always stays grouped by extension in the order bmp, tiff, jpg, png.
            If DatumToolStripMenuItem.Checked Then 'datum sortering
                System.Array.Sort(FileInfoBmp, New clsCompareFileInfo())
                System.Array.Sort(FileInfoTiff, New clsCompareFileInfo())
                System.Array.Sort(FileInfoJpeg, New clsCompareFileInfo())
                System.Array.Sort(FileInfoPng, New clsCompareFileInfo())
                System.Array.Sort(FileInfoBmpCaps, New clsCompareFileInfo())
            Else
                Dim byName As Comparison(Of FileInfo) = Function(x, y) String.Compare(x.Name, y.Name, True)
                System.Array.Sort(FileInfoBmp, byName)
                System.Array.Sort(FileInfoTiff, byName)
                System.Array.Sort(FileInfoJpeg, byName)
                System.Array.Sort(FileInfoPng, byName)
                System.Array.Sort(FileInfoBmpCaps, byName)
            End If

            Dim thisFileInfoBmp As FileInfo
            Dim thisFileInfoTiff As FileInfo
            Dim thisFileInfoJpeg As FileInfo
            Dim thisFileInfoPng As FileInfo
            Dim thisFileInfoBmpCaps As FileInfo

            ' amountOfFilenames doubles as the write position, so after the last loop it equals
            ' the number of names stored.
            For Each thisFileInfoBmp In FileInfoBmp
                filename(amountOfFilenames) = thisFileInfoBmp.Name
                amountOfFilenames = amountOfFilenames + 1
            Next

            For Each thisFileInfoTiff In FileInfoTiff
                filename(amountOfFilenames) = thisFileInfoTiff.Name
                amountOfFilenames = amountOfFilenames + 1
            Next

            For Each thisFileInfoJpeg In FileInfoJpeg
                filename(amountOfFilenames) = thisFileInfoJpeg.Name
                amountOfFilenames = amountOfFilenames + 1
            Next

            For Each thisFileInfoPng In FileInfoPng
                filename(amountOfFilenames) = thisFileInfoPng.Name
                amountOfFilenames = amountOfFilenames + 1
            Next

            For Each thisFileInfoBmpCaps In FileInfoBmpCaps
                filename(amountOfFilenames) = thisFileInfoBmpCaps.Name
                amountOfFilenames = amountOfFilenames + 1
            Next
        Else
            ' A folder that does not exist, such as a path shown in red, gives an empty list and,
            ' through updateFormName, the splash view.
            amountOfFilenames = 0
        End If

        updateFormName()
    End Sub

    ''' <summary>
    ''' Refreshes the status text, lays out the controls for bmp and then hands bmp to the picture
    ''' box. The layout resets all four track bars, so any earlier crop selection ends here.
    ''' </summary>
    Private Sub drawMyImage()

        updateFormName()
        recalcPictureboxProp()
        PictureBox1.Image = bmp
    End Sub

    ''' <summary>
    ''' Shows the file name and a one-based position, so index 0 of 12 pictures reads as picture 1
    ''' of 12. With no pictures it hides the picture, shows the splash and disables the buttons;
    ''' loadAndDrawCurrentPicture enables the buttons again and basePathChanged restores the picture
    ''' view.
    ''' </summary>
    Private Sub updateFormName()

        If amountOfFilenames > 0 Then
            StatusStripFilename.Text = filename(currentPicture)
            StatusStripCurrentpicNumber.Text = " - Bild " & (currentPicture + 1).ToString & " av " & amountOfFilenames.ToString() & " - "
        Else
            If SvenskaToolStripMenuItem.Checked = True Then
                StatusStripFilename.Text = "Inga bilder i denna mapp"
            Else
                StatusStripFilename.Text = "No pictures in this folder"
            End If
            StatusStripCurrentpicNumber.Text = " - "

            PictureBox1.Visible = False
            PictureBoxSplash.Visible = True
            disableButtons()

        End If
    End Sub

    ''' <summary>
    ''' Fits bmp into the form by the smaller of the width and height ratios, centres it and wraps
    ''' the four track bars around it, using wider margins when the rulers are on. Example without
    ''' rulers on a 1040x830 form: the inner area is 1024x600, and a 4000x3000 picture gives ratios
    ''' 0.256 and 0.2, so faktor is 0.2 and the picture box becomes 800x600 at (116, 40).
    ''' </summary>
    Private Sub recalcPictureboxProp()

        Dim innerWidth As Integer
        Dim innerHeight As Integer

        Dim scaleX As Double
        Dim preFaktor As Double

        Dim picNewWidth As Integer
        Dim picNewHeight As Integer

        Dim PboxX As Integer
        Dim PboxY As Integer

        If LinjalerToolStripMenuItem.Checked = True Then
            innerWidth = Me.Size.Width - 24
            innerHeight = Me.Size.Height - 280
        Else
            innerWidth = Me.Size.Width - 16
            innerHeight = Me.Size.Height - 230
        End If

        scaleX = innerWidth / bmp.Width
        preFaktor = innerHeight / bmp.Height

        If preFaktor < scaleX Then
            faktor = preFaktor
        Else
            faktor = scaleX
        End If

        ' Double results round on assignment to Integer, so a side can differ by a pixel from the
        ' exact product.
        picNewWidth = bmp.Width * faktor
        picNewHeight = bmp.Height * faktor

        If LinjalerToolStripMenuItem.Checked = True Then
            PboxX = (innerWidth - picNewWidth) / 2 + 20
            PboxY = (innerHeight - picNewHeight) / 2 + 40
        Else
            PboxX = (innerWidth - picNewWidth) / 2 + 4
            PboxY = (innerHeight - picNewHeight) / 2 + 40
        End If

        PictureBox1.Location = New Point(PboxX, PboxY)
        PictureBox1.Size = New Size(picNewWidth, picNewHeight)

        ' The horizontal bars sit below the picture and the vertical bars to its left, each
        ' stretching a little past both ends of its picture side.
        TrackBarCropLeft.Location = New Point(PboxX - 13, PboxY + picNewHeight + 10)
        TrackBarCropLeft.Size = New Size(picNewWidth + 26, 42)

        TrackBarCropRight.Location = New Point(PboxX - 13, PboxY + picNewHeight + 41)
        TrackBarCropRight.Size = New Size(picNewWidth + 26, 42)

        TrackBarCropUp.Location = New Point(PboxX - 50, PboxY - 12)
        TrackBarCropUp.Size = New Size(42, picNewHeight + 24)

        TrackBarCropLow.Location = New Point(PboxX - 81, PboxY - 12)
        TrackBarCropLow.Size = New Size(42, picNewHeight + 24)

        ' Ranges are in bitmap pixels, not screen pixels, so a crop keeps full resolution whatever
        ' the window size.
        TrackBarCropLeft.Maximum = bmp.Width
        TrackBarCropRight.Maximum = bmp.Width
        TrackBarCropUp.Maximum = bmp.Height
        TrackBarCropLow.Maximum = bmp.Height

        ' Values return to the full picture: Left 0, Right the width, Low 0 and Up the height.
        ' isCropAreaMarked treats exactly this state as no crop, so every layout, including each
        ' resize and each turn, clears a selection.
        TrackBarCropLow.Value = 0
        TrackBarCropRight.Value = bmp.Width
        TrackBarCropLeft.Value = 0
        TrackBarCropUp.Value = bmp.Height

    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click

        savePicture()

    End Sub

    ''' <summary>
    ''' Turns the bar values into a source rectangle in bitmap pixels, draws it into a new bitmap at
    ''' its own size or a scaled size, and writes that bitmap to the save folder under the typed
    ''' name plus the format's extension. Example: on a 4000x3000 picture with Left 1000, Right
    ''' 3000, Up 2500 and Low 1000 the source spans x 1000 to 3000 and y 500 to 2000, a 2000x1500
    ''' crop.
    ''' </summary>
    Private Sub savePicture()
        Dim cropx1 As Integer = TrackBarCropLeft.Value
        Dim cropx2 As Integer = TrackBarCropRight.Value
        ' The vertical bars count from the bottom, so subtracting from the height gives top-down
        ' rows; Up yields the top edge and Low the bottom edge.
        Dim cropy1 As Integer = bmp.Height - TrackBarCropUp.Value
        Dim cropy2 As Integer = bmp.Height - TrackBarCropLow.Value

        Dim CropWidth As Integer = cropx2 - cropx1
        Dim cropHeigth As Integer = cropy2 - cropy1
        ' Resizing happens whenever enlarging is on. With enlarging off, it happens only when the
        ' crop is larger than either maximum. A crop within both is saved at its own size.
        If (CheckBoxResizePic.Checked = True) AndAlso
           ((CheckBoxIncreaseSmallPic.Checked = True) Or
           (CheckBoxIncreaseSmallPic.Checked = False And (CropWidth > NumericUpDownMaxWidth.Value Or cropHeigth > NumericUpDownMaxHeight.Value))) Then
            ' The crop is first scaled to the maximum width with the aspect ratio kept, and if it
            ' is then too tall it is rescaled to the maximum height. For example, a 1200x800 crop
            ' with max 400x400 becomes 400x267. A 600x1200 crop first gives 400x800, then 200x400.
            ' A side never shrinks below one pixel.
            CropWidth = NumericUpDownMaxWidth.Value
            ' The one-pixel floor matters because the Bitmap constructor below rejects a zero
            ' side.
            cropHeigth = Math.Max(1, (cropy2 - cropy1) / ((cropx2 - cropx1) / CropWidth))
            If (cropHeigth > NumericUpDownMaxHeight.Value) Then
                cropHeigth = NumericUpDownMaxHeight.Value
                CropWidth = Math.Max(1, (cropx2 - cropx1) / ((cropy2 - cropy1) / cropHeigth))
            End If
        End If


        ' Without scaling the target has the crop's own size, so the drawing below copies one to
        ' one.
        Dim CroppedBmp As New Bitmap(CropWidth, cropHeigth)
        Dim gr As Graphics = Graphics.FromImage(CroppedBmp)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        ' The source is inset by 2 / faktor bitmap pixels on every side, the width of the frame
        ' drawCropRectangle paints into bmp, so that frame stays out of the saved picture. At
        ' faktor 0.2 that is 10 pixels a side, and the 2000x1500 crop reads 1980x1480 source
        ' pixels. The inset applies even when no frame is drawn. Rectangle takes Integers, so the
        ' Double sums round.
        gr.DrawImage(bmp, New Rectangle(0, 0, CropWidth, cropHeigth),
                     New Rectangle(cropx1 + 2 / faktor, cropy1 + 2 / faktor, cropx2 - cropx1 - 4 / faktor, cropy2 - cropy1 - 4 / faktor),
                     GraphicsUnit.Pixel)
        gr.Dispose()

        ' Image.Save hands the path to GDI+ as it is, so the folder's backslashes become the
        ' separator of the system the program runs on.
        Dim saveName As String = (ComboBoxSavePath.Text & TextboxSavename.Text).Replace("\", Path.DirectorySeparatorChar)

        ' The extension follows the first checked format in the order png, jpeg, tiff, with bmp as
        ' fallback. The encoder choice below and saveinifile test the same order, so the name and
        ' the content agree.
        If PNGToolStripMenuItem1.Checked = True Then
            saveName = saveName & ".png"
        Else
            If JPEGToolStripMenuItem1.Checked = True Then
                saveName = saveName & ".jpg"
            Else
                If TiffToolStripMenuItem1.Checked = True Then
                    saveName = saveName & ".tiff"
                Else
                    saveName = saveName & ".bmp"
                End If
            End If
        End If

        Dim result As DialogResult
        ' ButtonSave.Enabled = False doubles as the "go ahead and write" signal for the steps
        ' below. If the name is taken and the user cancels, the button is enabled, also after an
        ' earlier save had disabled it, and nothing is written.
        If Not IO.File.Exists(saveName) Then
            ButtonSave.Enabled = False
        Else
            ButtonSave.Enabled = True
            If SvenskaToolStripMenuItem.Checked = True Then
                result = MessageBox.Show("Det finns redan en bildfil med detta namn." & vbCrLf &
                             "Genom att trycka 'OK' kommer den nuvarande bilden att skrivas över med denna nya bild.",
                             "Filnamn finns redan!", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            Else
                result = MessageBox.Show("There is already a picture file with this name." & vbCrLf &
                             "By pressing 'OK' the current picture will be overwritten by this new picture.",
                             "File name already present!", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            End If
            If (result = DialogResult.OK) Then
                ButtonSave.Enabled = False
            End If
        End If


        If (ButtonSave.Enabled = False) Then
            If PNGToolStripMenuItem1.Checked = True Then
                CroppedBmp.Save(saveName, Imaging.ImageFormat.Png)
            Else
                If JPEGToolStripMenuItem1.Checked = True Then
                    CroppedBmp.Save(saveName, Imaging.ImageFormat.Jpeg)
                Else
                    If TiffToolStripMenuItem1.Checked = True Then
                        CroppedBmp.Save(saveName, Imaging.ImageFormat.Tiff)
                    Else
                        CroppedBmp.Save(saveName, Imaging.ImageFormat.Bmp)
                    End If
                End If
            End If
        End If

        ' For JPEG only, the file just written is read back with ExifLibrary and given a
        ' timestamp, fixed make and model strings, the source file name in two comment tags and
        ' the written pixel size, then saved over itself.
        If ButtonSave.Enabled = False And JPEGToolStripMenuItem1.Checked = True Then
            Dim file As ExifFile = ExifFile.Read(saveName)
            file.Properties.Add(New ExifDateTime(ExifTag.DateTime, DateTime.Now))
            file.Properties.Add(New ExifAscii(ExifTag.Make, "Velretia"))
            file.Properties.Add(New ExifAscii(ExifTag.Model, "Bildbanksgen 1.0.0"))
            file.Properties.Add(New ExifAscii(ExifTag.XPComment, "Original file name:" & filename(currentPicture)))
            file.Properties.Add(New ExifAscii(ExifTag.UserComment, "Original file name:" & filename(currentPicture)))

            file.Properties.Add(New ExifUShort(ExifTag.PixelXDimension, CUShort(CropWidth)))
            file.Properties.Add(New ExifUShort(ExifTag.PixelYDimension, CUShort(cropHeigth)))

            Dim picExifData As ExifFile
            ' Tags are copied from the source file in small groups, each in its own Try. A group
            ' stops at the first tag the source lacks and skips the rest of that group, while the
            ' later groups still run. If reading the source fails, picExifData stays Nothing,
            ' every group throws and is caught, and only the tags added above are kept.
            Try
                picExifData = ExifFile.Read(ComboBoxBasePath.Text & filename(currentPicture))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.DateTimeOriginal))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.DateTimeDigitized))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.Flash))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.FocalLength))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.MaxApertureValue))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.MeteringMode))
                ' The image size tags are written only when every tag before them in this group
                ' was found in the source.
                file.Properties.Add(New ExifUShort(ExifTag.ImageLength, CUShort(cropHeigth)))
                file.Properties.Add(New ExifUShort(ExifTag.ImageWidth, CUShort(CropWidth)))
            Catch ex As Exception
            End Try

            Try
                file.Properties.Add(picExifData.Properties.Item(ExifTag.ApertureValue))

            Catch ex As Exception
            End Try
            Try
                file.Properties.Add(picExifData.Properties.Item(ExifTag.Copyright))
            Catch ex As Exception
            End Try

            Try
                file.Properties.Add(picExifData.Properties.Item(ExifTag.ExifVersion))
            Catch ex As Exception
            End Try

            Try
                file.Properties.Add(picExifData.Properties.Item(ExifTag.ExposureMode))
            Catch ex As Exception
            End Try

            Try
                file.Properties.Add(picExifData.Properties.Item(ExifTag.ExposureTime))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.ISOSpeedRatings))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.FocalLengthIn35mmFilm))
            Catch ex As Exception
            End Try

            Try
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSLatitude))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSLongitude))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSAltitude))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSImgDirection))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSSpeed))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSSatellites))
                file.Properties.Add(picExifData.Properties.Item(ExifTag.GPSStatus))
            Catch ex As Exception
            End Try
            ' Saving onto saveName replaces the plain JPEG with one carrying the gathered tags.
            file.Save(saveName)

        End If


        ' The cropped bitmap is released whether or not anything was written.
        CroppedBmp.Dispose()

    End Sub

    ''' <summary>
    ''' Lets the user pick the browse folder. The combo text takes the dialog's path whatever the
    ''' result, but only OK runs basePathChanged, which adds the path to the history, saves the
    ''' settings and shows the folder's first picture.
    ''' </summary>
    Private Sub ButtonChangeBasePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChangeBasePath.Click

        Dim dbrowser As New System.Windows.Forms.FolderBrowserDialog
        dbrowser.SelectedPath = ComboBoxBasePath.Text
        If SvenskaToolStripMenuItem.Checked = True Then
            dbrowser.Description = "Välj mapp att bläddra i"
        Else
            dbrowser.Description = "Select folder to browse"
        End If

        Dim result As DialogResult = dbrowser.ShowDialog()
        ComboBoxBasePath.Text = dbrowser.SelectedPath

        If (result = DialogResult.OK) Then
            basePathChanged(True)
        End If

    End Sub

    ''' <summary>
    ''' Only OK changes anything: the chosen folder moves to the front of the save history and the
    ''' settings file is rewritten at once.
    ''' </summary>
    Private Sub ButtonChangeDestPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChangeDestPath.Click
        Dim dbrowser As New System.Windows.Forms.FolderBrowserDialog
        dbrowser.SelectedPath = ComboBoxSavePath.Text
        If SvenskaToolStripMenuItem.Checked = True Then
            dbrowser.Description = "Välj mapp att spara i"
        Else
            dbrowser.Description = "Select folder to save in"
        End If

        Dim result As DialogResult = dbrowser.ShowDialog()
        If (result = DialogResult.OK) Then
            addToComboBoxSavePath(dbrowser.SelectedPath)
            saveinifile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\velretia.bbg")
        End If
    End Sub

    ''' <summary>
    ''' Applies the path in ComboBoxBasePath: it appends a backslash so names can be concatenated,
    ''' lists the folder and shows its first picture. addPath is True from the button, Enter and
    ''' focus loss, and False from picking a history entry, which leaves the history order as it is.
    ''' </summary>
    Private Sub basePathChanged(ByVal addPath As Boolean)

        If (ComboBoxBasePath.Text.EndsWith("\") = False) Then
            ComboBoxBasePath.Text &= "\"
        End If
        If (Directory.Exists(ComboBoxBasePath.Text)) Then
            ' ForeColor is WindowText only when ComboBoxBasePath_TextChanged found the folder, so
            ' it acts as the validity flag; appending the backslash above reruns that handler
            ' first.
            If ComboBoxBasePath.ForeColor = SystemColors.WindowText And addPath Then
                addToComboBoxBasePath(ComboBoxBasePath.Text)
                saveinifile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\velretia.bbg")
            End If
            ' A newly applied folder always starts at its first picture, unlike a start from the
            ' settings file.
            currentPicture = 0
            retrieveFileNamesFromDirectory()
            If (amountOfFilenames > 0) Then
                Dim tempPath As String = ComboBoxBasePath.Text + filename(currentPicture)
                ' The picture view comes back only here, after updateFormName may have hidden it
                ' for an earlier empty folder.
                If (IO.File.Exists(tempPath)) Then
                    loadAndDrawCurrentPicture()
                    PictureBox1.Visible = True
                    PictureBoxSplash.Visible = False
                End If
            End If
        Else
            amountOfFilenames = 0
            updateFormName()
        End If
    End Sub

    ''' <summary>
    ''' Disables navigation, turning, deleting and saving together. loadAndDrawCurrentPicture
    ''' enables all of them except save, which waits for the conditions tested in
    ''' TextboxSavename_TextChanged.
    ''' </summary>
    Private Sub disableButtons()

        ButtonDeletePic.Enabled = False
        ButtonPrev10Proc.Enabled = False
        ButtonPrevious.Enabled = False
        ButtonRotRight.Enabled = False
        ButtonRotLeft.Enabled = False
        ButtonNext.Enabled = False
        ButtonNext10proc.Enabled = False
        ButtonSave.Enabled = False

    End Sub

    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        change2NextPicture()
    End Sub

    ''' <summary>
    ''' Re-lists the folder first, so the step counts against its current contents, then wraps past
    ''' the end: with 12 pictures, index 11 moves to 0.
    ''' </summary>
    Private Sub change2NextPicture()


        retrieveFileNamesFromDirectory()
        If (amountOfFilenames > 0) Then
            currentPicture = (currentPicture + 1) Mod (amountOfFilenames)
            loadAndDrawCurrentPicture()
        End If
    End Sub

    Private Sub change2PreviousPicture()

        retrieveFileNamesFromDirectory()
        If (amountOfFilenames > 0) Then
            ' Adding amountOfFilenames keeps the dividend non-negative, since VB's Mod keeps the
            ' sign of a negative dividend: index 0 of 12 gives (12 + 0 - 1) Mod 12 = 11.
            currentPicture = (amountOfFilenames + currentPicture - 1) Mod (amountOfFilenames)
            loadAndDrawCurrentPicture()
        End If
    End Sub

    Private Sub ButtonPrev10Proc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrev10Proc.Click
        retrieveFileNamesFromDirectory()
        calcFFstep()
        If (amountOfFilenames > 0) Then
            ' Mod binds tighter than minus, so the step is reduced below the count first and the
            ' sum cannot go negative. With 12 pictures, a step of 50 and index 3: 50 Mod 12 = 2,
            ' then (12 + 3 - 2) Mod 12 = 1.
            currentPicture = (amountOfFilenames + currentPicture - FFstep Mod amountOfFilenames) Mod (amountOfFilenames)
            loadAndDrawCurrentPicture()
        End If
    End Sub

    Private Sub ButtonNext10proc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext10proc.Click
        retrieveFileNamesFromDirectory()
        calcFFstep()
        If (amountOfFilenames > 0) Then
            ' Forward jumps wrap the same way: index 3 plus a step of 50 among 12 pictures gives
            ' 53 Mod 12 = 5.
            currentPicture = (currentPicture + FFstep) Mod (amountOfFilenames)
            loadAndDrawCurrentPicture()
        End If
    End Sub

    Private Sub ButtonPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrevious.Click
        change2PreviousPicture()
    End Sub

    ''' <summary>
    ''' Loads filename(currentPicture) into bmp, turns it by its EXIF orientation, lays it out and
    ''' enables the navigation buttons. A name whose file no longer exists leaves the old picture
    ''' shown. The previous bitmap is disposed only after drawMyImage has given the picture box the
    ''' new one, so the box never points at a disposed image.
    ''' </summary>
    Private Sub loadAndDrawCurrentPicture()

        If amountOfFilenames > 0 Then
            ' A stored index may lie past the end of a folder that has lost pictures since.
            currentPicture = currentPicture Mod amountOfFilenames
            ButtonDeletePic.Enabled = True
            ButtonPrev10Proc.Enabled = True
            ButtonPrevious.Enabled = True
            ButtonRotRight.Enabled = True
            ButtonRotLeft.Enabled = True
            ButtonNext.Enabled = True
            ButtonNext10proc.Enabled = True

            Dim picExifData As ExifFile

            Dim tempPath As String = ComboBoxBasePath.Text + filename(currentPicture)
            If (IO.File.Exists(tempPath)) Then
                Dim fs As New FileStream(tempPath, FileMode.Open, FileAccess.Read)
                Dim oldBmp As Bitmap = bmp
                bmp = New Bitmap(fs)
                fs.Close()

                ' rotInfo restarts at zero for the fresh bitmap; the rotate calls below add the
                ' EXIF turn to it, so EraseCropRectangle can redo the same turn when it rereads
                ' the file.
                rotInfo = 0
                Try
                    picExifData = ExifFile.Read(tempPath)
                    ' The orientation tag is compared through its string form: two values need a
                    ' left turn, two a right turn, and every other value is shown as stored. A
                    ' file without EXIF or without the tag throws and is caught, leaving the
                    ' picture unturned.
                    Dim rotationinfo As String = picExifData.Properties.Item(ExifTag.Orientation).ToString
                    If rotationinfo = "RotatedLeft" Or rotationinfo = "RotatedRightAndMirroredVertically" Then
                        RotatePictureLeft()
                    Else
                        If rotationinfo = "RotatedRight" Or rotationinfo = "RotatedLeftAndMirroredVertically" Then
                            RotatePictureRight()
                        End If
                    End If
                Catch ex As Exception
                End Try

                drawMyImage()
                If oldBmp IsNot Nothing Then oldBmp.Dispose()
                PictureBox1.Enabled = True
            End If


        End If
    End Sub

    Private Sub ButtonRotLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRotLeft.Click

        RotatePictureLeft()
    End Sub

    ''' <summary>
    ''' Turns the shown picture a quarter counter-clockwise and lays it out again.
    ''' </summary>
    Private Sub RotatePictureLeft()

        ' The bitmap is turned first and rotInfo updated before erasing. The reload in
        ' EraseCropRectangle then applies the new total rotation, not the old one.
        ' A copy is turned: libgdiplus crashes turning a 24-bit bitmap that has been drawn.
        Dim oldBmp As Bitmap = bmp
        bmp = bmp.Clone()
        bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        PictureBox1.Image = bmp
        oldBmp.Dispose()
        ' Three clockwise quarters equal one counter-clockwise quarter, so 270 is added: 0 becomes
        ' 270 and 90 becomes 0.
        rotInfo = (rotInfo + 270) Mod 360
        If isCropAreaMarked() Then
            EraseCropRectangle()
        End If
        ' A turn swaps width and height, so the layout, faktor and bar ranges are recomputed,
        ' which also returns the crop to the whole picture.
        recalcPictureboxProp()

    End Sub

    Private Sub ButtonRotRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRotRight.Click

        RotatePictureRight()
    End Sub

    ''' <summary>
    ''' Clockwise counterpart of RotatePictureLeft, with the same order of turning, updating rotInfo
    ''' and erasing.
    ''' </summary>
    Private Sub RotatePictureRight()

        Dim oldBmp As Bitmap = bmp
        bmp = bmp.Clone()
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        PictureBox1.Image = bmp
        oldBmp.Dispose()
        ' From 270, adding 90 wraps to 0.
        rotInfo = (rotInfo + 90) Mod 360
        If isCropAreaMarked() Then
            EraseCropRectangle()
        End If
        recalcPictureboxProp()

    End Sub

    ''' <summary>
    ''' Set by a left press over the picture and cleared on release; MouseMove ignores movement
    ''' while it is False.
    ''' </summary>
    Private m_Drawing As Boolean
    Private m_BufferBitmap As Bitmap
    Private m_BufferGraphics As Graphics
    ''' <summary>
    ''' Drag start and current end in screen coordinates, because ControlPaint.DrawReversibleFrame
    ''' draws on the screen rather than in the control.
    ''' </summary>
    Private m_Pos1 As Point
    Private m_Pos2 As Point


    ''' <summary>
    ''' Paints the crop frame into bmp from the four bar values, in top-down rows. On a picture 3000
    ''' high with Left 1000, Right 3000, Up 2500 and Low 1000 the rectangle is (1000, 500, 2000,
    ''' 1500).
    ''' </summary>
    Private Sub drawCropRectangle()

        Dim rectangle As Rectangle
        rectangle = New Rectangle(
            (TrackBarCropLeft.Value),
            (TrackBarCropUp.Maximum - TrackBarCropUp.Value),
            (TrackBarCropRight.Value - TrackBarCropLeft.Value),
            (TrackBarCropUp.Value - TrackBarCropLow.Value))

        Dim gr As Graphics

        Dim pen As New Pen(Color.Red)
        ' A width of 2 / faktor bitmap pixels shows as two screen pixels at any zoom; savePicture
        ' insets its source by the same amount.
        pen.Width = 2 / faktor
        ' Rereading the file first removes the previous frame, so only one frame is painted at a
        ' time.
        EraseCropRectangle()

        gr = Graphics.FromImage(bmp)
        gr.DrawRectangle(pen, rectangle)
        gr.Dispose()

        ' Save becomes available once a frame is drawn, under the same three conditions
        ' TextboxSavename_TextChanged uses.
        If TextboxSavename.TextLength > 0 And ComboBoxSavePath.ForeColor = SystemColors.WindowText And PictureBox1.Visible Then
            ButtonSave.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Replaces bmp with a fresh read of the current file, turned by rotInfo, the only way to
    ''' remove a frame painted into the pixels. It leaves the track bars as they are; callers that
    ''' need the whole picture as crop follow it with recalcPictureboxProp. drawCropRectangle calls
    ''' it on every bar scroll, so each scroll step rereads the file.
    ''' </summary>
    Private Sub EraseCropRectangle()

        Dim fs As New FileStream(ComboBoxBasePath.Text + filename(currentPicture), FileMode.Open, FileAccess.Read)
        Dim oldBmp As Bitmap = bmp
        bmp = New Bitmap(fs)
        fs.Close()
        If rotInfo = 90 Then
            bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ElseIf rotInfo = 270 Then
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        ElseIf rotInfo = 180 Then
            bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        End If
        PictureBox1.Image = bmp
        oldBmp.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps Left at least one pixel left of Right: pushing Left to or past a Right of 500 sets it
    ''' to 499. The other three handlers keep the same one-pixel gap, so the bars never describe a
    ''' zero-width or zero-height crop.
    ''' </summary>
    Private Sub TrackBarCropLeft_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarCropLeft.Scroll

        If TrackBarCropLeft.Value >= TrackBarCropRight.Value Then
            TrackBarCropLeft.Value = TrackBarCropRight.Value - 1
        End If

        drawCropRectangle()
    End Sub

    Private Sub TrackBarCropRight_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarCropRight.Scroll

        If TrackBarCropLeft.Value >= TrackBarCropRight.Value Then
            TrackBarCropRight.Value = TrackBarCropLeft.Value + 1
        End If

        drawCropRectangle()

    End Sub

    ''' <summary>
    ''' Up is the top edge counted from the bottom, so it must stay above Low.
    ''' </summary>
    Private Sub TrackBarCropUp_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarCropUp.Scroll
        If TrackBarCropUp.Value <= TrackBarCropLow.Value Then
            TrackBarCropUp.Value = TrackBarCropLow.Value + 1
        End If
        drawCropRectangle()

    End Sub

    Private Sub TrackBarCropLow_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarCropLow.Scroll
        If TrackBarCropUp.Value <= TrackBarCropLow.Value Then
            TrackBarCropLow.Value = TrackBarCropUp.Value - 1
        End If
        drawCropRectangle()

    End Sub

    ''' <summary>
    ''' Writes one setting per line in the fixed order loadIniFile reads back: a version line, the
    ''' browse history with its count, the save history with its count, currentPicture, max height,
    ''' max width, the enlarge and resize flags, language, sort order, fast-browse choice and output
    ''' format. Each history is cut to its ten newest entries.
    ''' </summary>
    Private Sub saveinifile(ByVal filename As String)
        Dim outfile As StreamWriter = File.CreateText(filename)
        Dim loopy As Integer
        Dim maxloop As Integer

        outfile.WriteLine("bbgversion_1.0.0")

        If basePaths.Count > 10 Then
            maxloop = 10
        Else
            ' Items is rebuilt from basePaths on every add, so its count equals basePaths.Count
            ' here.
            maxloop = ComboBoxBasePath.Items.Count
        End If

        outfile.WriteLine(maxloop)
        ' Entries go out oldest first because loadIniFile inserts each one at the front. Reading
        ' D:\b\ and then D:\a\ rebuilds the list as D:\a\, D:\b\, and the last one read becomes
        ' the current folder.
        For loopy = maxloop - 1 To 0 Step -1
            outfile.WriteLine(basePaths(loopy))
        Next

        If savePaths.Count > 10 Then
            maxloop = 10
        Else
            maxloop = ComboBoxSavePath.Items.Count
        End If

        outfile.WriteLine(maxloop)
        For loopy = maxloop - 1 To 0 Step -1
            outfile.WriteLine(savePaths(loopy))
        Next

        outfile.WriteLine(currentPicture.ToString)
        outfile.WriteLine(NumericUpDownMaxHeight.Value)
        outfile.WriteLine(NumericUpDownMaxWidth.Value)
        If CheckBoxIncreaseSmallPic.Checked Then
            outfile.WriteLine("increase")
        Else
            outfile.WriteLine("dontincrease")
        End If
        If CheckBoxResizePic.Checked Then
            outfile.WriteLine("resize")
        Else
            outfile.WriteLine("dontresize")
        End If
        If SvenskaToolStripMenuItem.Checked = True Then
            outfile.WriteLine("Svenska")
        Else
            outfile.WriteLine("English")
        End If
        If FilnamnToolStripMenuItem.Checked = True Then
            outfile.WriteLine("sortByFileName")
        Else
            outfile.WriteLine("sortByDate")
        End If
        ' One of the seven fast-browse items is expected to be checked; with none checked, 10
        ' percent is written, the same value loadIniFile falls back to.
        If FF5prcToolStripMenuItem.Checked = True Then
            outfile.WriteLine("ff05prc")
        Else
            If FF10prcToolStripMenuItem.Checked = True Then
                outfile.WriteLine("ff10prc")
            Else
                If FF20prcToolStripMenuItem.Checked = True Then
                    outfile.WriteLine("ff20prc")
                Else
                    If FF5pixToolStripMenuItem.Checked = True Then
                        outfile.WriteLine("ff05pix")
                    Else
                        If FF10pixToolStripMenuItem.Checked = True Then
                            outfile.WriteLine("ff10pix")
                        Else
                            If FF20pixToolStripMenuItem.Checked = True Then
                                outfile.WriteLine("ff20pix")
                            Else
                                If FF50pixToolStripMenuItem.Checked = True Then
                                    outfile.WriteLine("ff50pix")
                                Else
                                    outfile.WriteLine("ff10prc")
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If PNGToolStripMenuItem1.Checked = True Then
            outfile.WriteLine("png")
        Else
            If JPEGToolStripMenuItem1.Checked = True Then
                outfile.WriteLine("jpeg")
            Else
                If TiffToolStripMenuItem1.Checked = True Then
                    outfile.WriteLine("tiff")
                Else
                    outfile.WriteLine("bmp")
                End If
            End If
        End If

        outfile.Close()
    End Sub

    '0 = allt gick bra, 1 = Filen existerar inte, 2 = Filfel någonstans eller filfel
    Public Function loadIniFile(ByVal filename As String) As Integer

        If Not (File.Exists(filename)) Then
            Return 1
        End If
        Dim infile As StreamReader
        Try
            infile = File.OpenText(filename)
            Dim tempLine As String
            Dim loopy As Integer
            Dim maxloop As Integer

            ' The version line is read past without being checked.
            tempLine = infile.ReadLine
            maxloop = infile.ReadLine

            For loopy = maxloop - 1 To 0 Step -1
                tempLine = infile.ReadLine
                addToComboBoxBasePath(tempLine)
            Next
            ' After the loop tempLine holds the newest path, which becomes the current folder.
            ComboBoxBasePath.Text = tempLine

            maxloop = infile.ReadLine

            For loopy = maxloop - 1 To 0 Step -1
                tempLine = infile.ReadLine
                addToComboBoxSavePath(tempLine)
            Next
            ComboBoxSavePath.Text = tempLine

            ' currentPicture is not checked against the folder here; loadAndDrawCurrentPicture
            ' wraps it later.
            currentPicture = infile.ReadLine
            NumericUpDownMaxHeight.Value = infile.ReadLine
            NumericUpDownMaxWidth.Value = infile.ReadLine

            tempLine = infile.ReadLine
            If tempLine = "increase" Then
                CheckBoxIncreaseSmallPic.Checked = True
            Else
                CheckBoxIncreaseSmallPic.Checked = False
            End If

            tempLine = infile.ReadLine
            If tempLine = "resize" Then
                CheckBoxResizePic.Checked = True
            Else
                CheckBoxResizePic.Checked = False
            End If

            tempLine = infile.ReadLine
            If (tempLine = "Svenska") Then
                setSwedishTexts()
            Else
                setEnglishTexts()
            End If

            tempLine = infile.ReadLine
            If (tempLine = "sortByFileName") Then
                setSorting2Filename()
            Else
                setSorting2Date()
            End If

            tempLine = infile.ReadLine
            ' All seven items are cleared first so exactly one ends up checked; an unknown value
            ' selects 10 percent.
            checkfalseFFToolStrip()
            If tempLine = "ff05prc" Then
                FF5prcToolStripMenuItem.Checked = True
            Else
                If tempLine = "ff10prc" Then
                    FF10prcToolStripMenuItem.Checked = True
                Else
                    If tempLine = "ff20prc" Then
                        FF20prcToolStripMenuItem.Checked = True
                    Else
                        If tempLine = "ff05pix" Then
                            FF5pixToolStripMenuItem.Checked = True
                        Else
                            If tempLine = "ff10pix" Then
                                FF10pixToolStripMenuItem.Checked = True
                            Else
                                If tempLine = "ff20pix" Then
                                    FF20pixToolStripMenuItem.Checked = True
                                Else
                                    If tempLine = "ff50pix" Then
                                        FF50pixToolStripMenuItem.Checked = True
                                    Else
                                        FF10prcToolStripMenuItem.Checked = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            tempLine = infile.ReadLine
            ' Same pattern for the output format, with bmp for any unknown value.
            checkfalsePictureType()
            If tempLine = "png" Then
                PNGToolStripMenuItem1.Checked = True
            Else
                If tempLine = "jpeg" Then
                    JPEGToolStripMenuItem1.Checked = True
                Else
                    If tempLine = "tiff" Then
                        TiffToolStripMenuItem1.Checked = True
                    Else
                        BMPToolStripMenuItem1.Checked = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' infile is still Nothing if OpenText itself failed.
            If infile IsNot Nothing Then infile.Close()
            Return 2
        End Try

        infile.Close()
        Return 0

    End Function

    ''' <summary>
    ''' A left press starts a new selection at the clicked point. Both bar pairs get the same value,
    ''' so a click without dragging leaves a zero-size area. At faktor 0.2 on a picture 3000 high, a
    ''' press at (100, 50) sets Left and Right to 500 and Up and Low to 3000 - 250 = 2750.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button <> MouseButtons.Left Then Return

        'mjuse vänsterknappen
        m_Pos1 = Control.MousePosition
        m_Pos2 = m_Pos1

        TrackBarCropLeft.Value = e.X / faktor
        TrackBarCropRight.Value = e.X / faktor
        TrackBarCropUp.Value = bmp.Height - e.Y / faktor
        TrackBarCropLow.Value = bmp.Height - e.Y / faktor

        m_Drawing = True

    End Sub

    ''' <summary>
    ''' While dragging, the dashed frame is drawn on the screen in reversible mode: drawing the old
    ''' rectangle again erases it, then the new one is drawn. The mouse point is clamped into the
    ''' picture box, so a point outside the picture maps to its nearest edge.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        If Not m_Drawing Then Return
        Dim rect As Rectangle

        rect = New Rectangle(m_Pos1.X, m_Pos1.Y, m_Pos2.X - m_Pos1.X, m_Pos2.Y - m_Pos1.Y)
        ControlPaint.DrawReversibleFrame(rect, Me.BackColor, FrameStyle.Dashed)

        m_Pos2 = Control.MousePosition

        Dim xpos = e.X
        Dim ypos = e.Y

        If xpos < 0 Then xpos = 0
        If xpos >= PictureBox1.Size.Width Then xpos = PictureBox1.Size.Width - 1
        If ypos < 0 Then ypos = 0
        If ypos >= PictureBox1.Size.Height Then ypos = PictureBox1.Size.Height - 1

        ' Only the bar on the side of the drag moves while the start point stays on the opposite
        ' bar: dragging right sets Right, left sets Left, upward on the screen sets Up and
        ' downward sets Low.
        If m_Pos2.X > m_Pos1.X Then
            TrackBarCropRight.Value = (xpos) / faktor
        Else
            TrackBarCropLeft.Value = (xpos) / faktor
        End If

        If m_Pos2.Y < m_Pos1.Y Then
            TrackBarCropUp.Value = bmp.Height - (ypos) / faktor
        Else
            TrackBarCropLow.Value = bmp.Height - (ypos) / faktor
        End If

        rect = New Rectangle(m_Pos1.X, m_Pos1.Y, m_Pos2.X - m_Pos1.X, m_Pos2.Y - m_Pos1.Y)
        ControlPaint.DrawReversibleFrame(rect, Me.BackColor, FrameStyle.Dashed)

    End Sub
    ''' <summary>
    ''' Ends the drag by erasing the last dashed frame, then either clears the selection or paints
    ''' the red frame from the bar values.
    ''' </summary>
    Private Sub picturebox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If Not m_Drawing Then Return
        m_Drawing = False

        Dim rect As Rectangle

        rect = New Rectangle(m_Pos1.X, m_Pos1.Y, m_Pos2.X - m_Pos1.X, m_Pos2.Y - m_Pos1.Y)
        ControlPaint.DrawReversibleFrame(rect, Me.BackColor, FrameStyle.Dashed)

        ' A click, or a drag along a line, marks no area: the whole picture is the crop again.
        If TrackBarCropLeft.Value = TrackBarCropRight.Value Or TrackBarCropUp.Value = TrackBarCropLow.Value Then
            EraseCropRectangle()
            recalcPictureboxProp()
            Return
        End If
        drawCropRectangle()

    End Sub

    ''' <summary>
    ''' A resize redoes the layout, which resets the bars, so a painted frame is removed first to
    ''' keep the picture and the bars in agreement.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If amountOfFilenames > 0 Then
            If isCropAreaMarked() Then
                EraseCropRectangle()
            End If
            recalcPictureboxProp()

        End If
    End Sub

    ''' <summary>
    ''' Moves to the next picture, deletes the file, then steps back, so the view lands on the
    ''' picture that followed the deleted one. With 12 pictures and index 4 shown, next shows index
    ''' 5, the deletion leaves 11 files, and previous gives (11 + 5 - 1) Mod 11 = 4, which now holds
    ''' the file that was at index 5. With a single picture, stepping back finds an empty folder and
    ''' the empty view appears.
    ''' </summary>
    Private Sub ButtonDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeletePic.Click
        Dim filePath As String = ComboBoxBasePath.Text + filename(currentPicture)

        If (IO.File.Exists(filePath) = True) Then
            Dim result As DialogResult
            If SvenskaToolStripMenuItem.Checked = True Then
                result = MessageBox.Show("Är du säker på att du vill radera denna bild?" & vbCrLf &
                                         "Genom att trycka 'OK' kommer bilden att raderas permanent.",
                             "Radera filen?",
                             MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            Else
                result = MessageBox.Show("Are you sure to erase this picture?" & vbCrLf &
                                         "By pressing 'OK' the picture will be permanently erased.",
                             "Erase file?",
                             MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            End If
            'Gets the result of the MessageBox display.
            If (result = DialogResult.OK) Then
                change2NextPicture()
                File.Delete(filePath)
                change2PreviousPicture()
                If SvenskaToolStripMenuItem.Checked Then
                    MsgBox("Bilden är raderad.")
                Else
                    MsgBox("Picture erased.")
                End If
                updateFormName()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the name box saves straight away, when the save button's three conditions hold.
    ''' </summary>
    Private Sub TextboxSavename_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxSavename.KeyDown
        ' Enter saves even with no frame drawn, in which case the whole picture, less the edge
        ' inset, is saved.
        If e.KeyCode = Keys.Enter And TextboxSavename.TextLength > 0 And ComboBoxSavePath.ForeColor = SystemColors.WindowText And PictureBox1.Visible Then
            savePicture()
        End If
    End Sub

    ''' <summary>
    ''' The three conditions are a name, a save folder shown as valid and a visible picture; the
    ''' save-path handlers and drawCropRectangle apply the same test.
    ''' </summary>
    Private Sub TextboxSavename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxSavename.TextChanged
        If TextboxSavename.TextLength > 0 And ComboBoxSavePath.ForeColor = SystemColors.WindowText And PictureBox1.Visible Then
            ButtonSave.Enabled = True
        Else
            ButtonSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving the save box completes the path with a backslash and, when the folder exists, writes
    ''' the settings and moves the path to the front of the history.
    ''' </summary>
    Private Sub ComboBoxSavePath_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSavePath.LostFocus

        If (ComboBoxSavePath.Text.EndsWith("\") = False) Then
            ComboBoxSavePath.Text &= "\"
        End If

        If ComboBoxSavePath.ForeColor = SystemColors.WindowText Then
            saveinifile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\velretia.bbg")
            addToComboBoxSavePath(ComboBoxSavePath.Text)

        End If
    End Sub

    Private Sub ComboBoxBasePath_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBasePath.LostFocus
        basePathChanged(True)

    End Sub

    Private Sub ComboBoxSavePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSavePath.TextChanged

        ' ForeColor records whether the folder exists; other handlers test it instead of asking
        ' the file system again.
        If Not (Directory.Exists(ComboBoxSavePath.Text)) Then
            ComboBoxSavePath.ForeColor = Color.Red
            ButtonSave.Enabled = False
        Else
            ComboBoxSavePath.ForeColor = SystemColors.WindowText
            If TextboxSavename.TextLength > 0 And PictureBox1.Visible Then
                ButtonSave.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the history free of duplicates and newest first: a path already present moves to the
    ''' front. The backslash is added before the lookup, so a path typed with and without it counts
    ''' as one entry. Setting Text at the end reruns the TextChanged check.
    ''' </summary>
    Private Sub addToComboBoxSavePath(ByVal newPath As String)

        Dim path As String

        If (newPath.EndsWith("\") = False) Then
            newPath &= "\"
        End If


        If savePaths.Contains(newPath) Then
            savePaths.Remove(newPath)
        End If
        savePaths.Insert(0, newPath)

        ComboBoxSavePath.Items.Clear()
        For Each path In savePaths
            ComboBoxSavePath.Items.Add(path)
        Next
        ComboBoxSavePath.Items.IndexOf(0)
        ComboBoxSavePath.Text = newPath

    End Sub

    ''' <summary>
    ''' Same move-to-front rule for browse folders, without adding a backslash; basePathChanged
    ''' completes typed paths before calling this, and the settings file returns paths as they were
    ''' written.
    ''' </summary>
    Private Sub addToComboBoxBasePath(ByVal newPath As String)
        Dim path As String

        If basePaths.Contains(newPath) Then
            basePaths.Remove(newPath)
        End If
        basePaths.Insert(0, newPath)

        ComboBoxBasePath.Items.Clear()
        For Each path In basePaths
            ComboBoxBasePath.Items.Add(path)
        Next
        ComboBoxBasePath.Items.IndexOf(0)
        ComboBoxBasePath.Text = newPath
    End Sub

    ''' <summary>
    ''' True when any bar has left the full-picture position recalcPictureboxProp sets, meaning a
    ''' frame may be painted into bmp. Up is compared with TrackBarCropLow.Maximum, which holds the
    ''' same bitmap height as its own maximum.
    ''' </summary>
    Function isCropAreaMarked() As Boolean
        If (TrackBarCropUp.Value < TrackBarCropLow.Maximum) Then
            Return True

        End If
        If (TrackBarCropLow.Value > TrackBarCropLow.Minimum) Then
            Return True
        End If
        If (TrackBarCropRight.Value < TrackBarCropRight.Maximum) Then
            Return True
        End If
        If (TrackBarCropLeft.Value > TrackBarCropLeft.Minimum) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Only recolours; the folder is applied later by Enter, focus loss, a list pick or the browse
    ''' button.
    ''' </summary>
    Private Sub ComboBoxBasePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBasePath.TextChanged

        If Not (Directory.Exists(ComboBoxBasePath.Text)) Then
            ComboBoxBasePath.ForeColor = Color.Red
        Else
            ComboBoxBasePath.ForeColor = SystemColors.WindowText
        End If
    End Sub

    ''' <summary>
    ''' A pick from the list runs the same existence check as typing.
    ''' </summary>
    Private Sub ComboBoxSavePath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSavePath.SelectedIndexChanged

        If Not (Directory.Exists(ComboBoxSavePath.Text)) Then
            ComboBoxSavePath.ForeColor = Color.Red
            ButtonSave.Enabled = False
        Else
            ComboBoxSavePath.ForeColor = SystemColors.WindowText
            If TextboxSavename.TextLength > 0 And PictureBox1.Visible Then
                ButtonSave.Enabled = True
            End If
        End If

    End Sub

    Private Sub ComboBoxBasePath_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxBasePath.KeyDown
        If e.KeyCode = Keys.Enter Then
            basePathChanged(True)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the name box; that focus change runs ComboBoxSavePath_LostFocus, which
    ''' completes and stores the path.
    ''' </summary>
    Private Sub ComboBoxSavePath_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxSavePath.KeyDown

        If e.KeyCode = Keys.Enter Then
            TextboxSavename.Focus()

        End If
    End Sub

    ''' <summary>
    ''' The bars' visibility follows the item's Checked state, and recalcPictureboxProp picks its
    ''' margins from the same state, so the picture fills the space the bars leave. Any frame is
    ''' erased first because the layout resets the bars.
    ''' </summary>
    Private Sub LinjalerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinjalerToolStripMenuItem.Click

        If amountOfFilenames > 0 Then
            If isCropAreaMarked() Then
                EraseCropRectangle()
            End If
            If Not (LinjalerToolStripMenuItem.Checked) Then
                TrackBarCropLow.Visible = False
                TrackBarCropUp.Visible = False
                TrackBarCropLeft.Visible = False
                TrackBarCropRight.Visible = False
            Else
                TrackBarCropLow.Visible = True
                TrackBarCropUp.Visible = True
                TrackBarCropLeft.Visible = True
                TrackBarCropRight.Visible = True
            End If
            recalcPictureboxProp()

        End If
    End Sub

    Private Sub SvenskaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SvenskaToolStripMenuItem.Click
        setSwedishTexts()
    End Sub

    ''' <summary>
    ''' Sets the language checks and every visible text. The status strip gets placeholder texts
    ''' until the next updateFormName, and tooltips are left as they are.
    ''' </summary>
    Private Sub setSwedishTexts()

        SvenskaToolStripMenuItem.Checked = True
        EnglishToolStripMenuItem.Checked = False
        ButtonSave.Text = "Spara"
        Label1.Text = "Max bredd"
        Label2.Text = "Max höjd"
        CheckBoxIncreaseSmallPic.Text = "Förstora små bilder"
        CheckBoxResizePic.Text = "Ändra storlek"
        Label3.Text = "Mapp att bläddra i:"
        Label4.Text = "Mapp att spara i:"
        SparaInställningarToolStripMenuItem.Text = "Spara inställningar..."
        HämtaInställningarToolStripMenuItem.Text = "Hämta inställningar..."
        AvslutaToolStripMenuItem.Text = "Avsluta"
        VisaToolStripMenuItem.Text = "Inställningar"
        LinjalerToolStripMenuItem.Text = "Visa Linjaler"
        ChangeFFToolStripMenuItem.Text = "Ändra snabb-bläddring"
        FF5pixToolStripMenuItem.Text = "5 bilder"
        FF10pixToolStripMenuItem.Text = "10 bilder"
        FF20pixToolStripMenuItem.Text = "20 bilder"
        FF50pixToolStripMenuItem.Text = "50 bilder"
        SorteraIFolderToolStripMenuItem.Text = "Sortera i mapp"
        FilnamnToolStripMenuItem.Text = "Filnamn"
        DatumToolStripMenuItem.Text = "Datum"
        BildformatToolStripMenuItem.Text = "Bildformat"
        HjälpToolStripMenuItem.Text = "Hjälp"
        OmProgramvaranToolStripMenuItem.Text = "Om Programvaran"

        StatusStripFilename.Text = "Inga bilder i denna mapp"
        StatusStripCurrentpicNumber.Text = "Bild x av y"
        Text = "Bildbanksgeneratorn BBG 1.0.1"

    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        setEnglishTexts()

    End Sub

    ''' <summary>
    ''' English counterpart of setSwedishTexts, covering the same controls in the same order.
    ''' </summary>
    Private Sub setEnglishTexts()
        SvenskaToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = True
        ButtonSave.Text = "Save"
        Label1.Text = "Max width"
        Label2.Text = "Max height"
        CheckBoxIncreaseSmallPic.Text = "Enlarge small pictures"
        CheckBoxResizePic.Text = "Resize picture"
        Label3.Text = "Folder to browse in:"
        Label4.Text = "Folder to save in:"
        SparaInställningarToolStripMenuItem.Text = "Save configuration..."
        HämtaInställningarToolStripMenuItem.Text = "Load configuration..."
        AvslutaToolStripMenuItem.Text = "End"
        VisaToolStripMenuItem.Text = "Configuration"
        LinjalerToolStripMenuItem.Text = "Show rulers"
        ChangeFFToolStripMenuItem.Text = "Change fast browse"
        FF5pixToolStripMenuItem.Text = "5 pictures"
        FF10pixToolStripMenuItem.Text = "10 pictures"
        FF20pixToolStripMenuItem.Text = "20 pictures"
        FF50pixToolStripMenuItem.Text = "50 pictures"
        SorteraIFolderToolStripMenuItem.Text = "Sort in folder"
        FilnamnToolStripMenuItem.Text = "File name"
        DatumToolStripMenuItem.Text = "Date"
        BildformatToolStripMenuItem.Text = "Picture format"
        HjälpToolStripMenuItem.Text = "Help"
        OmProgramvaranToolStripMenuItem.Text = "About this software"

        StatusStripFilename.Text = "No pictures in this folder"
        StatusStripCurrentpicNumber.Text = "Picture x of y"
        Text = "The Picture bank generator PBG 1.0.1"

    End Sub


    ''' <summary>
    ''' Clears all four format items so the caller can check exactly one, giving the menu
    ''' radio-button behaviour.
    ''' </summary>
    Private Sub checkfalsePictureType()
        JPEGToolStripMenuItem1.Checked = False
        PNGToolStripMenuItem1.Checked = False
        TiffToolStripMenuItem1.Checked = False
        BMPToolStripMenuItem1.Checked = False
    End Sub

    ''' <summary>
    ''' Writes the current settings to a file the user names; any result other than Cancel goes
    ''' ahead.
    ''' </summary>
    Private Sub SparaInställningarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SparaInställningarToolStripMenuItem.Click

        Dim saveDia As New System.Windows.Forms.SaveFileDialog

        If SvenskaToolStripMenuItem.Checked = True Then
            saveDia.Filter = "BBG-inställningar|*.bbg|Alla Filer|*.*"
            saveDia.Title = "Bildbanksgeneratorn: Spara inställningsprofil."
        Else
            saveDia.Filter = "BBG configuration|*.bbg|All Files|*.*"
            saveDia.Title = "Picture Bank Generator: Save configuration profile."
        End If

        Dim result As DialogResult = saveDia.ShowDialog()
        If (result = DialogResult.Cancel) Then
            Return
        End If

        saveinifile(saveDia.FileName)

    End Sub

    ''' <summary>
    ''' Loads a chosen settings file and redraws. The file's paths are inserted in front of the
    ''' current histories, and the loaded index is wrapped by loadAndDrawCurrentPicture.
    ''' </summary>
    Private Sub HämtaInställningarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HämtaInställningarToolStripMenuItem.Click

        Dim dia As New System.Windows.Forms.OpenFileDialog

        If (SvenskaToolStripMenuItem.Checked = True) Then
            dia.Filter = "BBG-inställningar|*.bbg|Alla Filer|*.*"
            dia.Title = "Bildbanksgeneratorn: Hämta inställningsprofil."
        Else
            dia.Filter = "BBG configuration|*.bbg|All Files|*.*"
            dia.Title = "Picture Bank Generator: Load configuration profile."
        End If

        Dim result As DialogResult = dia.ShowDialog()
        If (result = DialogResult.Cancel) Then
            Return
        End If

        loadIniFile(dia.FileName)
        loadAndDrawCurrentPicture()

    End Sub

    Private Sub AvslutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaToolStripMenuItem.Click

        endProgram()

    End Sub

    ''' <summary>
    ''' Shows the window title, a notice and a licence text in the chosen language.
    ''' </summary>
    Private Sub OmProgramvaranToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OmProgramvaranToolStripMenuItem.Click

        Dim message As String
        message = Me.Text & vbCrLf & vbCrLf

        message = message & "Äppelklyftig © 2011" & vbCrLf & vbCrLf

        message = message & "http://www.velretia.example" & vbCrLf & vbCrLf & vbCrLf

        If SvenskaToolStripMenuItem.Checked Then
            message = message & "All EXIF hanteras i exiflibrary.dll 0.14.0.0 av Ozgur Ozcitak vars" & vbCrLf &
                                "upphovsrätt och användning regleras i 'Apache License 2.0'" & vbCrLf & vbCrLf &
                                "Ägaren till detta program har licens för installation på en (1) dator." & vbCrLf &
                                "All övrig installation eller kopiering är förbjuden!"
        Else
            message = message & "All EXIF is handled in exiflibrary.dll 0.14.0.0 by Ozgur Ozcitak which" & vbCrLf &
                                "copyright and use is regulated in 'Apache License 2.0'" & vbCrLf & vbCrLf &
                                "The owner to this software has a license for installation on one (1) computer." & vbCrLf &
                                "All other installation and copying of the software is prohibited!"
        End If
        message = message + vbCrLf

        MessageBox.Show(message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ComboBoxBasePath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBasePath.SelectedIndexChanged
        basePathChanged(False)

    End Sub

    Private Sub form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        endProgram()

    End Sub

    ''' <summary>
    ''' Stores the settings in the application-data file, then End stops the process at once.
    ''' FormClosing also calls this, so the settings are written whenever the window closes through
    ''' that event.
    ''' </summary>
    Private Sub endProgram()
        saveinifile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\velretia.bbg")
        End
    End Sub

    ''' <summary>
    ''' Opens the fixed web address with the system's default handler.
    ''' </summary>
    Private Sub StatusStripLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusStripLink.Click
        System.Diagnostics.Process.Start("http://www.velretia.example")

    End Sub

    ''' <summary>
    ''' Clears all seven fast-browse items; each click handler below then checks one, and calcFFstep
    ''' reads them at the next jump.
    ''' </summary>
    Private Sub checkfalseFFToolStrip()

        FF5prcToolStripMenuItem.Checked = False
        FF10prcToolStripMenuItem.Checked = False
        FF20prcToolStripMenuItem.Checked = False

        FF5pixToolStripMenuItem.Checked = False
        FF10pixToolStripMenuItem.Checked = False
        FF20pixToolStripMenuItem.Checked = False
        FF50pixToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Percent settings scale with the current count and round on assignment to Integer: 30
    ''' pictures at 5 percent give 1.5, rounded to 2, while 10 pictures give 0.5, rounded to 0 and
    ''' then raised to 1. With no item checked, the previous step stays.
    ''' </summary>
    Private Sub calcFFstep()

        If FF5prcToolStripMenuItem.Checked = True Then
            FFstep = amountOfFilenames * (0.05)
        Else
            If FF10prcToolStripMenuItem.Checked = True Then
                FFstep = amountOfFilenames * (0.1)
            Else
                If FF20prcToolStripMenuItem.Checked = True Then
                    FFstep = amountOfFilenames * (0.2)
                Else
                    If FF5pixToolStripMenuItem.Checked = True Then
                        FFstep = 5
                    Else
                        If FF10pixToolStripMenuItem.Checked = True Then
                            FFstep = 10
                        Else
                            If FF20pixToolStripMenuItem.Checked = True Then
                                FFstep = 20
                            Else
                                If FF50pixToolStripMenuItem.Checked = True Then
                                    FFstep = 50
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If (FFstep < 1) Then
            FFstep = 1
        End If

    End Sub

    Private Sub FF5prcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF5prcToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF5prcToolStripMenuItem.Checked = True
    End Sub
    Private Sub FF10prcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF10prcToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF10prcToolStripMenuItem.Checked = True
    End Sub
    Private Sub FF20prcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF20prcToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF20prcToolStripMenuItem.Checked = True
    End Sub
    Private Sub FF5pixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF5pixToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF5pixToolStripMenuItem.Checked = True
    End Sub
    Private Sub FF10pixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF10pixToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF10pixToolStripMenuItem.Checked = True
    End Sub
    Private Sub FF20pixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF20pixToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF20pixToolStripMenuItem.Checked = True
    End Sub
    Private Sub FF50pixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FF50pixToolStripMenuItem.Click
        checkfalseFFToolStrip()
        FF50pixToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' The new order takes effect at the next listing, which every navigation step performs.
    ''' </summary>
    Private Sub FilnamnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilnamnToolStripMenuItem.Click
        setSorting2Filename()
    End Sub

    Private Sub DatumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatumToolStripMenuItem.Click
        setSorting2Date()
    End Sub

    Private Sub setSorting2Filename()
        FilnamnToolStripMenuItem.Checked = True
        DatumToolStripMenuItem.Checked = False
    End Sub
    Private Sub setSorting2Date()
        FilnamnToolStripMenuItem.Checked = False
        DatumToolStripMenuItem.Checked = True
    End Sub

    Private Sub JPEGToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JPEGToolStripMenuItem1.Click
        checkfalsePictureType()
        JPEGToolStripMenuItem1.Checked = True
    End Sub
    Private Sub PNGToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PNGToolStripMenuItem1.Click
        checkfalsePictureType()
        PNGToolStripMenuItem1.Checked = True
    End Sub
    Private Sub TiffToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiffToolStripMenuItem1.Click
        checkfalsePictureType()
        TiffToolStripMenuItem1.Checked = True
    End Sub
    Private Sub BMPToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMPToolStripMenuItem1.Click
        checkfalsePictureType()
        BMPToolStripMenuItem1.Checked = True
    End Sub

    ''' <summary>
    ''' Sets Swedish tooltips whatever language the settings chose.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(ButtonNext, "Nästa bild")
        ToolTip1.SetToolTip(ButtonPrevious, "Förra bilden")
        ToolTip1.SetToolTip(ButtonRotRight, "Rotera bilden medurs 90 grader")
        ToolTip1.SetToolTip(ButtonRotLeft, "Rotera bilden moturs 90 grader")
        ToolTip1.SetToolTip(ButtonDeletePic, "Radera presenterad bild permanent")
        ToolTip1.SetToolTip(CheckBoxIncreaseSmallPic, "Om den utskurna bilden är mindre än" & vbCrLf &
                            "de maximala värdena ovan, så kommer" & vbCrLf &
                            "den att förstoras till ovanstående värden.")
        ToolTip1.SetToolTip(Label1, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här bred i pixlar räknat.")
        ToolTip1.SetToolTip(NumericUpDownMaxWidth, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här bred i pixlar räknat.")
        ToolTip1.SetToolTip(Label2, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här hög i pixlar räknat.")
        ToolTip1.SetToolTip(NumericUpDownMaxHeight, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här hög i pixlar räknat.")
        ToolTip1.SetToolTip(CheckBoxResizePic, "Vid ikryssad ruta kommer bilden att förändras i storlek." & vbCrLf &
                            "Om rutan inte är ikryssad förändras inte skärpan i bilden.")

        ToolTip1.SetToolTip(ButtonChangeBasePath, "Välj en mapp att presentera " & vbCrLf & "bilderna från.")
        ToolTip1.SetToolTip(ButtonChangeDestPath, "Välj en mapp att spara din" & vbCrLf & " bild i (din bildbank).")
        ' Load comes after the window is scaled to the system's font, which stretches the picture
        ' laid out in New: it is laid out again to match faktor.
        If amountOfFilenames > 0 Then recalcPictureboxProp()

    End Sub

    Private Sub setSwedishTooltipTexts()

        ToolTip1.SetToolTip(ButtonNext, "Nästa bild")
        ToolTip1.SetToolTip(ButtonPrevious, "Förra bilden")
        ToolTip1.SetToolTip(ButtonDeletePic, "Radera presenterad bild permanent")
        ToolTip1.SetToolTip(CheckBoxIncreaseSmallPic, "Om den utskurna bilden är mindre än" & vbCrLf &
                            "de maximala värdena ovan, så kommer" & vbCrLf &
                            "den att förstoras till ovanstående värden.")
        ToolTip1.SetToolTip(Label1, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här bred i pixlar räknat.")
        ToolTip1.SetToolTip(NumericUpDownMaxWidth, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här bred i pixlar räknat.")
        ToolTip1.SetToolTip(Label2, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här hög i pixlar räknat.")
        ToolTip1.SetToolTip(NumericUpDownMaxHeight, "Oavsett hur bilden är beskuren så kommer den att förminskas" & vbCrLf &
                            "och bli maximalt så här hög i pixlar räknat.")
        ToolTip1.SetToolTip(CheckBoxResizePic, "Vid ikryssad ruta kommer bilden att förändras i storlek." & vbCrLf &
                            "Om rutan inte är ikryssad förändras inte skärpan i bilden.")


    End Sub

    ''' <summary>
    ''' With resizing off, savePicture ignores the size limits and the enlarge option, so their
    ''' controls are greyed out.
    ''' </summary>
    Private Sub CheckBoxResizePic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxResizePic.CheckedChanged
        If CheckBoxResizePic.Checked = False Then
            CheckBoxIncreaseSmallPic.Enabled = False
            NumericUpDownMaxHeight.Enabled = False
            NumericUpDownMaxWidth.Enabled = False
            Label1.Enabled = False
            Label2.Enabled = False
        Else
            CheckBoxIncreaseSmallPic.Enabled = True
            NumericUpDownMaxHeight.Enabled = True
            NumericUpDownMaxWidth.Enabled = True
            Label1.Enabled = True
            Label2.Enabled = True
        End If
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    ''' <summary>
    ''' Shows a fixed help text in Swedish under the window title.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim message As String
        message = Me.Text & vbCrLf & vbCrLf

        message = message & "Bruksanvisningar, FAQ, och filmer för installation," & vbCrLf &
                            "användning och inspiration finns att hämta på" & vbCrLf &
                            "Äppelklyftig http://www.velretia.example" & vbCrLf
        message = message + vbCrLf
        MessageBox.Show(message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
End Class
