Imports bildbanksgenerator
Imports ExifLibrary

''' <summary>
''' Drives Form1 as a user would, through clicks, menu items and control events raised by the User
''' module; xUnit makes a new instance for each test, so every test gets its own settings, picture
''' and save folders.
''' </summary>
Public Class Form1Tests
    Private ReadOnly settingsFile As String
    Private ReadOnly pictures As String = NewFolder()
    Private ReadOnly saveFolder As String = NewFolder()

    Public Sub New()
        Dim settings As String = NewFolder()
        ' The folder is new and empty, so the settings file does not exist until the program
        ' writes it.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", settings)
        settingsFile = Path.Combine(settings, "velretia.bbg")
    End Sub

    ''' <summary>
    ''' Writes a 24-bit picture whose left half is red and right half blue; the extension picks the format.
    ''' </summary>
    Private Shared Sub AddPicture(ByVal folder As String, ByVal name As String, Optional ByVal width As Integer = 60, Optional ByVal height As Integer = 40)
        ' For the default 60 by 40, red covers columns 0 to 29 and blue 30 to 59; an odd width
        ' such as 1003 gives red 501 columns.
        Using picture As New Bitmap(width, height, PixelFormat.Format24bppRgb), gr As Graphics = Graphics.FromImage(picture)
            gr.Clear(Color.Blue)
            gr.FillRectangle(Brushes.Red, 0, 0, width \ 2, height)
            Dim formats As New Dictionary(Of String, ImageFormat) From {{".bmp", ImageFormat.Bmp}, {".tiff", ImageFormat.Tiff},
                                                                        {".jpg", ImageFormat.Jpeg}, {".png", ImageFormat.Png}, {".gif", ImageFormat.Gif}}
            ' The extension is lowered before the lookup, so F.BMP is saved as a BMP; an extension
            ' missing from the table throws KeyNotFoundException.
            picture.Save(Path.Combine(folder, name), formats(Path.GetExtension(name).ToLower))
        End Using
    End Sub

    ''' <summary>
    ''' Copies a JPEG with EXIF tags from the test data into the picture folder.
    ''' </summary>
    Private Sub AddFixture(ByVal name As String)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name), Path.Combine(pictures, name))
    End Sub

    Private Shared Sub AddPictures(ByVal folder As String, ByVal ParamArray names() As String)
        For Each name As String In names
            AddPicture(folder, name)
        Next
    End Sub

    Private Shared Function Start() As Form1
        Dim window As New Form1()
        ' Show raises the form's Load event, so whatever the form does on start has run before
        ' this returns.
        window.Show()
        Return window
    End Function

    ''' <summary>
    ''' Types a folder into "Mapp att bläddra i" and presses Enter.
    ''' </summary>
    Private Shared Sub Browse(ByVal window As Form1, ByVal folder As String)
        window.ComboBoxBasePath.Text = folder
        ' OnKeyDown is protected, so Raise calls it by reflection; the KeyDown handlers run as for
        ' a real Enter, without keyboard focus.
        Raise(window.ComboBoxBasePath, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Starts the program and opens the test's picture folder.
    ''' </summary>
    Private Function Open() As Form1
        Dim window As Form1 = Start()
        Browse(window, pictures)
        Return window
    End Function

    Private Shared Function Shown(ByVal window As Form1) As String
        ' For example "b.png" then " - Bild 2 av 2 - "; with no pictures the tests expect only the
        ' no-pictures text and an empty counter.
        Return window.StatusStripFilename.Text & window.StatusStripCurrentpicNumber.Text
    End Function

    ''' <summary>
    ''' Types the save folder and leaves the box, then types the name and presses Enter.
    ''' </summary>
    Private Sub Save(ByVal window As Form1, ByVal name As String)
        window.ComboBoxSavePath.Text = saveFolder
        ' OnLostFocus is raised as when the user leaves the box, so the typed folder is taken
        ' before Enter in the name box starts the save.
        Raise(window.ComboBoxSavePath, "OnLostFocus", EventArgs.Empty)
        window.TextboxSavename.Text = name
        Raise(window.TextboxSavename, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    Private Function Saved(ByVal name As String) As Bitmap
        ' FileMode.Open throws when nothing was saved under that name, so a missing save fails the
        ' test here.
        Using file As New FileStream(Path.Combine(saveFolder, name), FileMode.Open)
            Return New Bitmap(file)
        End Using
    End Function

    <Fact>
    Public Sub StartWritesDefaultsForAMissingOrCorruptFileAndOpensTheStoredPicture()
        Start()
        ' With no settings file, the first start writes defaults; the third line is the folder.
        Assert.Equal("C:\", File.ReadAllLines(settingsFile)(2))

        File.WriteAllText(settingsFile, "bbgversion_1.0.0" & vbLf & "not a number" & vbLf)
        ' A second line that is not a number makes the start show one Information box and write
        ' the defaults again.
        Assert.Equal({"Information"}, Answering(DialogResult.OK, AddressOf Start))
        Assert.Equal({"bbgversion_1.0.0", "1", "C:\"}, File.ReadAllLines(settingsFile).Take(3))

        AddPictures(pictures, "a.png", "b.png")
        Dim folder As String = pictures & "\"
        ' The sixth line is the picture index, counted from zero here, so 1 opens b.png, the
        ' second of two.
        File.WriteAllLines(settingsFile, {"bbgversion_1.0.0", "1", folder, "1", folder, "1", "400", "400", "increase", "resize", "Svenska", "sortByFileName", "ff10prc", "jpeg"})
        Assert.Equal("b.png - Bild 2 av 2 - ", Shown(Start()))
        ' The stored index outlives pictures deleted since: it wraps like browsing does.
        File.WriteAllLines(settingsFile, {"bbgversion_1.0.0", "1", folder, "1", folder, "4", "400", "400", "increase", "resize", "Svenska", "sortByFileName", "ff10prc", "jpeg"})
        Assert.Equal("a.png - Bild 1 av 2 - ", Shown(Start()))
    End Sub

    <Fact>
    Public Sub FoldersListTheirPicturesOnceOrShowTheSplash()
        ' Seven files in five formats, one name in upper case; the test expects six pictures
        ' counted, none listed twice.
        AddPictures(pictures, "a.bmp", "b.tiff", "c.tiff", "d.jpg", "e.png", "F.BMP", "g.gif")
        Dim window As Form1
        ' Another program reads a.bmp meanwhile.
        Using viewer As New FileStream(Path.Combine(pictures, "a.bmp"), FileMode.Open, FileAccess.Read, FileShare.Read)
            window = Open()
        End Using
        Assert.Equal("a.bmp - Bild 1 av 6 - ", Shown(window))
        Assert.True(window.ButtonNext.Enabled And window.PictureBox1.Image IsNot Nothing)

        Browse(window, Path.Combine(pictures, "missing"))
        ' A folder that does not exist turns the box text red and clears the picture counter.
        Assert.Equal(Color.Red, window.ComboBoxBasePath.ForeColor)
        Assert.Equal("Inga bilder i denna mapp - ", Shown(window))

        ' A new folder is empty: the splash replaces the picture and the buttons that need a
        ' picture are disabled.
        Browse(window, NewFolder())
        Assert.True(window.PictureBoxSplash.Visible)
        Assert.False(window.ButtonNext.Enabled Or window.ButtonDeletePic.Enabled Or window.ButtonRotLeft.Enabled)
        ' Enter in the name box saves nothing while no picture is shown.
        Save(window, "none")
        Assert.Empty(Directory.GetFiles(saveFolder))

        ' The recent list holds the folders opened, newest first.
        window.ComboBoxBasePath.SelectedIndex = 1
        Assert.Equal("a.bmp - Bild 1 av 6 - ", Shown(window))
        Assert.True(window.PictureBox1.Visible)
    End Sub

    <Fact>
    Public Sub PicturesAreSortedByNameOrByDate()
        ' Each pair is a name and a day of the month for its last write time, so by date the order
        ' is e, a, d, c, b.
        For Each picture In {("d.png", 3), ("b.png", 5), ("e.png", 1), ("a.png", 2), ("c.png", 4)}
            AddPicture(pictures, picture.Item1)
            File.SetLastWriteTime(Path.Combine(pictures, picture.Item1), New DateTime(2020, 1, picture.Item2))
        Next
        Dim window As Form1 = Start()
        Dim order = Function()
                        ' The folder is opened again each time, so the list follows the sort
                        ' chosen last; five clicks on Next then read every name.
                        Browse(window, pictures)
                        Dim names As New List(Of String)
                        For i As Integer = 1 To 5
                            names.Add(window.StatusStripFilename.Text)
                            window.ButtonNext.PerformClick()
                        Next
                        Return String.Join(" ", names)
                    End Function

        Assert.Equal("a.png b.png c.png d.png e.png", order())
        window.DatumToolStripMenuItem.PerformClick()
        Assert.Equal("e.png a.png d.png c.png b.png", order())
    End Sub

    <Fact>
    Public Sub BrowsingWrapsAroundAndFastStepsByPercentOrCount()
        For i As Integer = 0 To 11
            AddPicture(pictures, "p" & i.ToString("00") & ".png", 20, 10)
        Next
        Dim window As Form1 = Open()
        ' Each step is a button, a fast-step menu item or Nothing, and the number expected after
        ' the click. From 1: Previous wraps to 12, Next back to 1, 20 percent of 12 (2.4) steps 2
        ' to 3, a count of 5 goes to 8, back 5 to 3 in the mode still checked, and back 20 gives 3
        ' - 20 = -17, wrapped twice by 12 to 7.
        Dim steps = {(window.ButtonPrevious, Nothing, 12), (window.ButtonNext, Nothing, 1),
                     (window.ButtonNext10proc, window.FF20prcToolStripMenuItem, 3),
                     (window.ButtonNext10proc, window.FF5pixToolStripMenuItem, 8),
                     (window.ButtonPrev10Proc, Nothing, 3),
                     (window.ButtonPrev10Proc, window.FF20pixToolStripMenuItem, 7)}
        For Each [step] In steps
            If [step].Item2 IsNot Nothing Then [step].Item2.PerformClick()
            [step].Item1.PerformClick()
            Assert.Equal(" - Bild " & [step].Item3 & " av 12 - ", window.StatusStripCurrentpicNumber.Text)
        Next
    End Sub

    <Fact>
    Public Sub PicturesTurnUprightOnLoadAndRotateBothWays()
        AddPicture(pictures, "c.bmp")
        AddFixture("a6.jpg")
        AddFixture("b8.jpg")
        Dim window As Form1 = Open()
        ' Read afresh each time, since a turn may put a new image in the box.
        Dim shownPicture = Function() CType(window.PictureBox1.Image, Bitmap)
        ' The window paints the shown picture before each turn, as it does for a user.
        Dim paintAndPress = Sub(button As Button)
                                window.PictureBox1.Refresh()
                                button.PerformClick()
                            End Sub

        ' c.bmp is red on the left: turned right, the red is at the top.
        paintAndPress(window.ButtonRotRight)
        ' A right turn swaps the sides, 60 by 40 to 40 by 60, and (20, 5) lies in the top rows.
        Assert.Equal(New Size(40, 60), shownPicture().Size)
        Assert.Equal(Color.Red.ToArgb, shownPicture().GetPixel(20, 5).ToArgb)
        paintAndPress(window.ButtonRotLeft)
        ' Two left turns after one right leave one left turn from the start, so red is at the
        ' bottom, at (20, 55).
        paintAndPress(window.ButtonRotLeft)
        Assert.Equal(Color.Red.ToArgb, shownPicture().GetPixel(20, 55).ToArgb)

        ' a6.jpg is 80x40, red at the top, with orientation 6: turned right, the red is on the right.
        window.ButtonNext.PerformClick()
        ' The orientation tag is applied on loading: 80 by 40 shows as 40 by 80. JPEG colours are
        ' lossy, hence thresholds instead of exact pixels.
        Assert.Equal(New Size(40, 80), shownPicture().Size)
        Assert.True(shownPicture().GetPixel(38, 40).R > 200 And shownPicture().GetPixel(1, 40).R < 50)
        paintAndPress(window.ButtonRotLeft)
        ' One left turn undoes the loaded right turn, back to 80 by 40 with red on top.
        Assert.Equal(New Size(80, 40), shownPicture().Size)
        Assert.True(shownPicture().GetPixel(40, 1).R > 200 And shownPicture().GetPixel(40, 38).R < 50)
        ' b8.jpg is 80x40, green at the top, with orientation 8: turned left, the green is on the left.
        window.ButtonNext.PerformClick()
        Assert.Equal(New Size(40, 80), shownPicture().Size)
        Assert.True(shownPicture().GetPixel(1, 40).G > 100 And shownPicture().GetPixel(38, 40).G < 50)
    End Sub

    <Fact>
    Public Sub RulersMarkTheCropThatIsSaved()
        ' 200 by 100: red is columns 0 to 99, blue 100 to 199.
        AddPicture(pictures, "a.png", 200, 100)
        Dim window As Form1 = Open()
        window.LinjalerToolStripMenuItem.PerformClick()
        Assert.True(window.TrackBarCropLeft.Visible And window.TrackBarCropUp.Visible)
        ' Setting a TrackBar's Value does not raise Scroll, which WinForms raises only for user
        ' moves, so OnScroll is raised by hand.
        Dim move = Sub(ruler As TrackBar, value As Integer)
                       ruler.Value = value
                       Raise(ruler, "OnScroll", EventArgs.Empty)
                   End Sub

        Dim shown As Image = window.PictureBox1.Image
        ' Left 20 and right 120 give a width of 100; up 90 and low 30 give a height of 60, since
        ' vertical bars count from the bottom.
        For Each ruler In {(window.TrackBarCropLeft, 20), (window.TrackBarCropRight, 120), (window.TrackBarCropUp, 90), (window.TrackBarCropLow, 30)}
            move(ruler.Item1, ruler.Item2)
        Next
        window.CheckBoxResizePic.Checked = False
        window.PNGToolStripMenuItem1.PerformClick()
        Save(window, "crop")

        Dim crop As Bitmap = Saved("crop.png")
        Assert.Equal(New Size(100, 60), crop.Size)
        ' Crop column 10 is source column 30, still red; column 95 is source column 115, blue.
        Assert.Equal(Color.Red.ToArgb, crop.GetPixel(10, 30).ToArgb)
        Assert.Equal(Color.Blue.ToArgb, crop.GetPixel(95, 30).ToArgb)

        ' Bars moved onto each other stay a pixel apart, and a resized side keeps that pixel.
        move(window.TrackBarCropRight, 20)
        Save(window, "column")
        Assert.Equal(New Size(1, 60), Saved("column.png").Size)
        move(window.TrackBarCropRight, 180)
        move(window.TrackBarCropUp, 30)
        window.CheckBoxResizePic.Checked = True
        window.NumericUpDownMaxWidth.Value = 50
        Save(window, "row")
        ' Up moved onto low leaves one row 160 wide; scaling to width 50 would make its height
        ' 50/160 of a pixel, yet the row keeps 1.
        Assert.Equal(New Size(50, 1), Saved("row.png").Size)

        ' The pictures that the bars and browsing replace are released.
        Assert.Throws(Of ArgumentException)(Function() shown.Width)
        shown = window.PictureBox1.Image
        window.ButtonNext.PerformClick()
        Assert.Throws(Of ArgumentException)(Function() shown.Width)
    End Sub

    <Fact>
    Public Sub TheMouseMarksTheCropUpToThePictureEdges()
        AddPicture(pictures, "a.png", 1003, 1000)
        ' The second window opens the folder the first one stored in the settings.
        Open()
        Dim window As Form1 = Start()
        window.PNGToolStripMenuItem1.PerformClick()
        ' Presses at (x1, y1) and lets go at (x2, y2), with the pointer moving right and down.
        Dim drag = Sub(x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
                       ' The screen cursor and the event coordinates move by the same offset, so
                       ' the drag matches whichever the handlers read.
                       Cursor.Position = New Point(10, 10)
                       Raise(window.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x1, y1, 0))
                       Cursor.Position = New Point(10 + x2 - x1, 10 + y2 - y1)
                       Raise(window.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x2, y2, 0))
                       Raise(window.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x2, y2, 0))
                   End Sub

        ' Right after the start, a drag to the bottom right corner of the picture.
        drag(0, 0, window.PictureBox1.Width, window.PictureBox1.Height)
        Assert.True(window.TrackBarCropRight.Value > 990 And window.TrackBarCropLow.Value < 10)

        ' A click marks no area: the whole picture is saved.
        drag(50, 50, 50, 50)
        Save(window, "whole")
        ' Fit into 400 by 400: the width is the larger side, so the factor is 400/1003, and 1000
        ' rows give about 398.8, rounded to 399.
        Assert.Equal(New Size(400, 399), Saved("whole.png").Size)

        ' 0.2 screen pixels a picture pixel: the box is 201 wide, one more than 1003 * 0.2 fills.
        window.Size = New Size(516, 430)
        ' The drag ends a column past the drawn picture, and the rulers stop at its edge rather
        ' than beyond.
        drag(0, 0, window.PictureBox1.Width, window.PictureBox1.Height)
        Assert.Equal({1000, 5}, {window.TrackBarCropRight.Value, window.TrackBarCropLow.Value})
    End Sub

    <Fact>
    Public Sub SavedJpegGetsItsOwnAndTheSourcesExifTags()
        AddFixture("a6.jpg")
        Dim window As Form1 = Open()
        Save(window, "crop1")

        ' The upright 40x80 picture, enlarged to at most 400x400.
        Dim tags As ExifPropertyCollection = ExifFile.Read(Path.Combine(saveFolder, "crop1.jpg")).Properties
        ' The height bounds the enlargement: 400/80 = 5, so 40 becomes 200.
        Assert.Equal(New Size(200, 400), Saved("crop1.jpg").Size)
        Assert.Equal("Velretia", tags.Item(ExifTag.Make).ToString)
        Assert.Equal("Bildbanksgen 1.0.0", tags.Item(ExifTag.Model).ToString)
        Assert.StartsWith(Date.Now.ToString("yyyy:MM:dd"), tags.Item(ExifTag.DateTime).ToString)
        Assert.Equal("200 400", tags.Item(ExifTag.PixelXDimension).ToString & " " & tags.Item(ExifTag.PixelYDimension).ToString)
        Assert.Equal("Original file name:a6.jpg", tags.Item(ExifTag.UserComment).ToString)
        Assert.Equal("2020:05:17 10:11:12", tags.Item(ExifTag.DateTimeOriginal).ToString)
        Assert.Equal("Test Owner", tags.Item(ExifTag.Copyright).ToString)
    End Sub

    <Fact>
    Public Sub SavesEachFormatAndAsksBeforeOverwriting()
        AddPicture(pictures, "a.png")
        Dim window As Form1 = Open()
        For Each saving In {(window.PNGToolStripMenuItem1, "x.png", ImageFormat.Png), (window.TiffToolStripMenuItem1, "x.tiff", ImageFormat.Tiff),
                            (window.BMPToolStripMenuItem1, "x.bmp", ImageFormat.Bmp)}
            ' The program adds the chosen format's extension to the name x.
            saving.Item1.PerformClick()
            Save(window, "x")
            Assert.Equal(saving.Item3, Saved(saving.Item2).RawFormat)
        Next

        Dim file As String = Path.Combine(saveFolder, "x.bmp")
        Dim before As New DateTime(2020, 1, 1)
        ' An old write time shows whether the file is written again: OK must change it, Cancel
        ' must not.
        IO.File.SetLastWriteTime(file, before)
        Assert.Equal({"Filnamn finns redan!"}, Answering(DialogResult.Cancel, Sub() Save(window, "x")))
        Assert.Equal(before, IO.File.GetLastWriteTime(file))
        Answering(DialogResult.OK, Sub() Save(window, "x"))
        Assert.NotEqual(before, IO.File.GetLastWriteTime(file))
        ' Enter once more after that save, and Cancel: the file stays.
        IO.File.SetLastWriteTime(file, before)
        Answering(DialogResult.Cancel, Sub() Raise(window.TextboxSavename, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
        Assert.Equal(before, IO.File.GetLastWriteTime(file))
    End Sub

    <Fact>
    Public Sub ResizeKeepsTheCropWithinBothMaximaAndEnlargesOnlyWhenAsked()
        AddPicture(pictures, "a.png", 1200, 300)
        AddPicture(pictures, "b.png", 100, 50)
        Dim window As Form1 = Open()
        window.PNGToolStripMenuItem1.PerformClick()
        window.CheckBoxIncreaseSmallPic.Checked = False
        Save(window, "wide")
        ' 1200 by 300 is bound by its width: 400/1200 gives 400 by 100, inside both maxima.
        Assert.Equal(New Size(400, 100), Saved("wide.png").Size)

        window.ButtonNext.PerformClick()
        Save(window, "small")
        ' With enlarging off, 100 by 50 already fits and stays as it is.
        Assert.Equal(New Size(100, 50), Saved("small.png").Size)
        window.CheckBoxIncreaseSmallPic.Checked = True
        Save(window, "enlarged")
        ' Enlarged, the width bounds it: 400/100 = 4, so 50 rows become 200.
        Assert.Equal(New Size(400, 200), Saved("enlarged.png").Size)
    End Sub

    <Fact>
    Public Sub DeleteAsksThenShowsTheNextPicture()
        AddPictures(pictures, "a.png", "b.png", "c.png")
        Dim window As Form1 = Open()
        window.ButtonNext.PerformClick()

        Assert.Equal({"Radera filen?"}, Answering(DialogResult.Cancel, AddressOf window.ButtonDeletePic.PerformClick))
        Assert.True(File.Exists(Path.Combine(pictures, "b.png")))
        Assert.Equal(2, Answering(DialogResult.OK, AddressOf window.ButtonDeletePic.PerformClick).Count)
        Assert.False(File.Exists(Path.Combine(pictures, "b.png")))
        ' After the delete two pictures remain, and c.png, the one after b.png, is shown as number
        ' 2.
        Assert.Equal("c.png - Bild 2 av 2 - ", Shown(window))
    End Sub

    <Fact>
    Public Sub ALoadedProfileShowsItsFolderAtItsPicture()
        AddPictures(pictures, "a.png", "b.png", "c.png")
        Dim other As String = NewFolder()
        AddPictures(other, "x.png", "y.png")
        Dim profile As String = Path.Combine(NewFolder(), "profile.bbg")
        Dim window As Form1 = Open()
        window.ButtonNext.PerformClick()
        ' Answering types the profile path into the file dialog's name box and accepts it.
        Answering(DialogResult.OK, AddressOf window.SparaInställningarToolStripMenuItem.PerformClick, profile)
        Assert.Contains(pictures & "\", File.ReadAllLines(profile))

        Browse(window, other)
        ' Loading the profile while another folder is open brings back the picture folder and
        ' b.png, the picture that was shown.
        Answering(DialogResult.OK, AddressOf window.HämtaInställningarToolStripMenuItem.PerformClick, profile)
        Assert.Equal(pictures & "\", window.ComboBoxBasePath.Text)
        Assert.Equal("b.png - Bild 2 av 3 - ", Shown(window))
    End Sub

    <Fact>
    Public Sub TheLanguageIsKeptInTheSettings()
        Dim window As Form1 = Start()
        window.EnglishToolStripMenuItem.PerformClick()
        Assert.Equal("Folder to browse in:", window.Label3.Text)
        Browse(window, pictures)

        ' A second window reads the stored settings, so it starts in English, with the English
        ' title.
        window = Start()
        Assert.True(window.EnglishToolStripMenuItem.Checked And Not window.SvenskaToolStripMenuItem.Checked)
        Assert.Equal("The Picture bank generator PBG 1.0.1", window.Text)
        window.SvenskaToolStripMenuItem.PerformClick()
        Assert.Equal("Mapp att bläddra i:", window.Label3.Text)
    End Sub

    <Fact>
    Public Sub AboutAndHelpShowTheirBoxes()
        Dim window As Form1 = Start()
        Assert.Equal({"Information"}, Answering(DialogResult.OK, AddressOf window.OmProgramvaranToolStripMenuItem.PerformClick))
        Assert.Equal({"Information"}, Answering(DialogResult.OK, AddressOf window.HelpToolStripMenuItem.PerformClick))
    End Sub

    <Fact>
    Public Sub TheLayoutFollowsTheWindowAndTheResizeCheckBox()
        AddPicture(pictures, "a.png", 200, 100)
        Dim window As Form1 = Open()
        Dim before As Size = window.PictureBox1.Size
        window.Size = New Size(window.Width + 200, window.Height + 200)
        Assert.True(window.PictureBox1.Width > before.Width And window.PictureBox1.Height > before.Height)

        ' Turning resizing off disables both maximum sizes and the enlarge box; turning it on
        ' enables all three again.
        window.CheckBoxResizePic.Checked = False
        Assert.False(window.NumericUpDownMaxWidth.Enabled Or window.NumericUpDownMaxHeight.Enabled Or window.CheckBoxIncreaseSmallPic.Enabled)
        window.CheckBoxResizePic.Checked = True
        Assert.True(window.NumericUpDownMaxWidth.Enabled And window.NumericUpDownMaxHeight.Enabled And window.CheckBoxIncreaseSmallPic.Enabled)
    End Sub
End Class
