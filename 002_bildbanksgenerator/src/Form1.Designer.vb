<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.TextboxSavename = New System.Windows.Forms.TextBox()
        Me.ButtonChangeBasePath = New System.Windows.Forms.Button()
        Me.ButtonChangeDestPath = New System.Windows.Forms.Button()
        Me.NumericUpDownMaxWidth = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMaxHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBarCropRight = New System.Windows.Forms.TrackBar()
        Me.TrackBarCropLeft = New System.Windows.Forms.TrackBar()
        Me.TrackBarCropLow = New System.Windows.Forms.TrackBar()
        Me.TrackBarCropUp = New System.Windows.Forms.TrackBar()
        Me.CheckBoxIncreaseSmallPic = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.labeldebug = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArkivToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SparaInställningarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HämtaInställningarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AvslutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinjalerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BildformatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JPEGToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PNGToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiffToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BMPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FF5prcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FF10prcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FF20prcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FF5pixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FF10pixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FF20pixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FF50pixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SorteraIFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilnamnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SvenskaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HjälpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OmProgramvaranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusStripFilename = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripCurrentpicNumber = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripLink = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ComboBoxSavePath = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBasePath = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxResizePic = New System.Windows.Forms.CheckBox()
        Me.PictureBoxSplash = New System.Windows.Forms.PictureBox()
        Me.ButtonDeletePic = New System.Windows.Forms.Button()
        Me.ButtonNext10proc = New System.Windows.Forms.Button()
        Me.ButtonPrev10Proc = New System.Windows.Forms.Button()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonPrevious = New System.Windows.Forms.Button()
        Me.ButtonRotRight = New System.Windows.Forms.Button()
        Me.ButtonRotLeft = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.NumericUpDownMaxWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMaxHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarCropRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarCropLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarCropLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarCropUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBoxSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.Location = New System.Drawing.Point(747, 574)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(75, 26)
        Me.ButtonSave.TabIndex = 18
        Me.ButtonSave.Text = "Spara"
        '
        'TextboxSavename
        '
        Me.TextboxSavename.AcceptsReturn = True
        Me.TextboxSavename.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TextboxSavename.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxSavename.Location = New System.Drawing.Point(435, 574)
        Me.TextboxSavename.Name = "TextboxSavename"
        Me.TextboxSavename.Size = New System.Drawing.Size(304, 26)
        Me.TextboxSavename.TabIndex = 17
        '
        'ButtonChangeBasePath
        '
        Me.ButtonChangeBasePath.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonChangeBasePath.Location = New System.Drawing.Point(389, 574)
        Me.ButtonChangeBasePath.Name = "ButtonChangeBasePath"
        Me.ButtonChangeBasePath.Size = New System.Drawing.Size(24, 23)
        Me.ButtonChangeBasePath.TabIndex = 23
        Me.ButtonChangeBasePath.Text = ".."
        '
        'ButtonChangeDestPath
        '
        Me.ButtonChangeDestPath.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonChangeDestPath.Location = New System.Drawing.Point(747, 547)
        Me.ButtonChangeDestPath.Name = "ButtonChangeDestPath"
        Me.ButtonChangeDestPath.Size = New System.Drawing.Size(24, 23)
        Me.ButtonChangeDestPath.TabIndex = 24
        Me.ButtonChangeDestPath.Text = ".."
        '
        'NumericUpDownMaxWidth
        '
        Me.NumericUpDownMaxWidth.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.NumericUpDownMaxWidth.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownMaxWidth.Location = New System.Drawing.Point(908, 539)
        Me.NumericUpDownMaxWidth.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownMaxWidth.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownMaxWidth.Name = "NumericUpDownMaxWidth"
        Me.NumericUpDownMaxWidth.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownMaxWidth.TabIndex = 26
        Me.NumericUpDownMaxWidth.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'NumericUpDownMaxHeight
        '
        Me.NumericUpDownMaxHeight.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.NumericUpDownMaxHeight.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownMaxHeight.Location = New System.Drawing.Point(908, 513)
        Me.NumericUpDownMaxHeight.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownMaxHeight.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownMaxHeight.Name = "NumericUpDownMaxHeight"
        Me.NumericUpDownMaxHeight.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownMaxHeight.TabIndex = 27
        Me.NumericUpDownMaxHeight.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.Location = New System.Drawing.Point(836, 539)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Max bredd"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label2.Location = New System.Drawing.Point(828, 513)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Max höjd"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TrackBarCropRight
        '
        Me.TrackBarCropRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBarCropRight.LargeChange = 1
        Me.TrackBarCropRight.Location = New System.Drawing.Point(51, 465)
        Me.TrackBarCropRight.Maximum = 1000
        Me.TrackBarCropRight.Name = "TrackBarCropRight"
        Me.TrackBarCropRight.Size = New System.Drawing.Size(921, 45)
        Me.TrackBarCropRight.TabIndex = 31
        Me.TrackBarCropRight.TickFrequency = 0
        Me.TrackBarCropRight.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBarCropRight.Value = 1000
        Me.TrackBarCropRight.Visible = False
        '
        'TrackBarCropLeft
        '
        Me.TrackBarCropLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBarCropLeft.LargeChange = 1
        Me.TrackBarCropLeft.Location = New System.Drawing.Point(50, 442)
        Me.TrackBarCropLeft.Maximum = 1000
        Me.TrackBarCropLeft.Name = "TrackBarCropLeft"
        Me.TrackBarCropLeft.Size = New System.Drawing.Size(921, 45)
        Me.TrackBarCropLeft.TabIndex = 32
        Me.TrackBarCropLeft.TickFrequency = 50
        Me.TrackBarCropLeft.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBarCropLeft.Visible = False
        '
        'TrackBarCropLow
        '
        Me.TrackBarCropLow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TrackBarCropLow.LargeChange = 1
        Me.TrackBarCropLow.Location = New System.Drawing.Point(13, 27)
        Me.TrackBarCropLow.Maximum = 500
        Me.TrackBarCropLow.Name = "TrackBarCropLow"
        Me.TrackBarCropLow.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBarCropLow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TrackBarCropLow.Size = New System.Drawing.Size(45, 420)
        Me.TrackBarCropLow.TabIndex = 33
        Me.TrackBarCropLow.TickFrequency = 10
        Me.TrackBarCropLow.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBarCropLow.Visible = False
        '
        'TrackBarCropUp
        '
        Me.TrackBarCropUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TrackBarCropUp.LargeChange = 1
        Me.TrackBarCropUp.Location = New System.Drawing.Point(34, 27)
        Me.TrackBarCropUp.Maximum = 500
        Me.TrackBarCropUp.Name = "TrackBarCropUp"
        Me.TrackBarCropUp.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBarCropUp.Size = New System.Drawing.Size(45, 420)
        Me.TrackBarCropUp.TabIndex = 34
        Me.TrackBarCropUp.TickFrequency = 50
        Me.TrackBarCropUp.Value = 500
        Me.TrackBarCropUp.Visible = False
        '
        'CheckBoxIncreaseSmallPic
        '
        Me.CheckBoxIncreaseSmallPic.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CheckBoxIncreaseSmallPic.Checked = True
        Me.CheckBoxIncreaseSmallPic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxIncreaseSmallPic.Location = New System.Drawing.Point(828, 561)
        Me.CheckBoxIncreaseSmallPic.Name = "CheckBoxIncreaseSmallPic"
        Me.CheckBoxIncreaseSmallPic.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBoxIncreaseSmallPic.Size = New System.Drawing.Size(136, 24)
        Me.CheckBoxIncreaseSmallPic.TabIndex = 39
        Me.CheckBoxIncreaseSmallPic.Text = "Förstora små bilder"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 560)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Mapp att bläddra i:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(432, 530)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Mapp att spara i:"
        '
        'labeldebug
        '
        Me.labeldebug.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labeldebug.AutoSize = True
        Me.labeldebug.Location = New System.Drawing.Point(158, 627)
        Me.labeldebug.Name = "labeldebug"
        Me.labeldebug.Size = New System.Drawing.Size(0, 13)
        Me.labeldebug.TabIndex = 42
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArkivToolStripMenuItem, Me.VisaToolStripMenuItem, Me.LanguagesToolStripMenuItem, Me.HjälpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(977, 24)
        Me.MenuStrip1.TabIndex = 44
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArkivToolStripMenuItem
        '
        Me.ArkivToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SparaInställningarToolStripMenuItem, Me.HämtaInställningarToolStripMenuItem, Me.ToolStripSeparator2, Me.AvslutaToolStripMenuItem})
        Me.ArkivToolStripMenuItem.Name = "ArkivToolStripMenuItem"
        Me.ArkivToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ArkivToolStripMenuItem.Text = "Arkiv"
        '
        'SparaInställningarToolStripMenuItem
        '
        Me.SparaInställningarToolStripMenuItem.Name = "SparaInställningarToolStripMenuItem"
        Me.SparaInställningarToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.SparaInställningarToolStripMenuItem.Text = "Spara inställningar..."
        '
        'HämtaInställningarToolStripMenuItem
        '
        Me.HämtaInställningarToolStripMenuItem.Name = "HämtaInställningarToolStripMenuItem"
        Me.HämtaInställningarToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.HämtaInställningarToolStripMenuItem.Text = "Hämta inställningar..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'AvslutaToolStripMenuItem
        '
        Me.AvslutaToolStripMenuItem.Name = "AvslutaToolStripMenuItem"
        Me.AvslutaToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AvslutaToolStripMenuItem.Text = "Avsluta"
        '
        'VisaToolStripMenuItem
        '
        Me.VisaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinjalerToolStripMenuItem, Me.ToolStripSeparator1, Me.BildformatToolStripMenuItem, Me.ChangeFFToolStripMenuItem, Me.SorteraIFolderToolStripMenuItem})
        Me.VisaToolStripMenuItem.Name = "VisaToolStripMenuItem"
        Me.VisaToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.VisaToolStripMenuItem.Text = "Inställningar"
        '
        'LinjalerToolStripMenuItem
        '
        Me.LinjalerToolStripMenuItem.CheckOnClick = True
        Me.LinjalerToolStripMenuItem.Name = "LinjalerToolStripMenuItem"
        Me.LinjalerToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LinjalerToolStripMenuItem.Text = "Visa Linjaler"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'BildformatToolStripMenuItem
        '
        Me.BildformatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JPEGToolStripMenuItem1, Me.PNGToolStripMenuItem1, Me.TiffToolStripMenuItem1, Me.BMPToolStripMenuItem1})
        Me.BildformatToolStripMenuItem.Name = "BildformatToolStripMenuItem"
        Me.BildformatToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.BildformatToolStripMenuItem.Text = "Bildformat"
        '
        'JPEGToolStripMenuItem1
        '
        Me.JPEGToolStripMenuItem1.Checked = True
        Me.JPEGToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JPEGToolStripMenuItem1.Name = "JPEGToolStripMenuItem1"
        Me.JPEGToolStripMenuItem1.Size = New System.Drawing.Size(109, 22)
        Me.JPEGToolStripMenuItem1.Text = "JPEG"
        '
        'PNGToolStripMenuItem1
        '
        Me.PNGToolStripMenuItem1.Name = "PNGToolStripMenuItem1"
        Me.PNGToolStripMenuItem1.Size = New System.Drawing.Size(109, 22)
        Me.PNGToolStripMenuItem1.Text = "PNG"
        '
        'TiffToolStripMenuItem1
        '
        Me.TiffToolStripMenuItem1.Name = "TiffToolStripMenuItem1"
        Me.TiffToolStripMenuItem1.Size = New System.Drawing.Size(109, 22)
        Me.TiffToolStripMenuItem1.Text = "Tiff"
        '
        'BMPToolStripMenuItem1
        '
        Me.BMPToolStripMenuItem1.Name = "BMPToolStripMenuItem1"
        Me.BMPToolStripMenuItem1.Size = New System.Drawing.Size(109, 22)
        Me.BMPToolStripMenuItem1.Text = "BMP"
        '
        'ChangeFFToolStripMenuItem
        '
        Me.ChangeFFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FF5prcToolStripMenuItem, Me.FF10prcToolStripMenuItem, Me.FF20prcToolStripMenuItem, Me.ToolStripSeparator4, Me.FF5pixToolStripMenuItem, Me.FF10pixToolStripMenuItem, Me.FF20pixToolStripMenuItem, Me.FF50pixToolStripMenuItem})
        Me.ChangeFFToolStripMenuItem.Name = "ChangeFFToolStripMenuItem"
        Me.ChangeFFToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ChangeFFToolStripMenuItem.Text = "Ändra snabb-bläddring"
        '
        'FF5prcToolStripMenuItem
        '
        Me.FF5prcToolStripMenuItem.Name = "FF5prcToolStripMenuItem"
        Me.FF5prcToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF5prcToolStripMenuItem.Text = "5%"
        '
        'FF10prcToolStripMenuItem
        '
        Me.FF10prcToolStripMenuItem.Checked = True
        Me.FF10prcToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FF10prcToolStripMenuItem.Name = "FF10prcToolStripMenuItem"
        Me.FF10prcToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF10prcToolStripMenuItem.Text = "10%"
        '
        'FF20prcToolStripMenuItem
        '
        Me.FF20prcToolStripMenuItem.Name = "FF20prcToolStripMenuItem"
        Me.FF20prcToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF20prcToolStripMenuItem.Text = "20%"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(123, 6)
        '
        'FF5pixToolStripMenuItem
        '
        Me.FF5pixToolStripMenuItem.Name = "FF5pixToolStripMenuItem"
        Me.FF5pixToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF5pixToolStripMenuItem.Text = "5 bilder"
        '
        'FF10pixToolStripMenuItem
        '
        Me.FF10pixToolStripMenuItem.Name = "FF10pixToolStripMenuItem"
        Me.FF10pixToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF10pixToolStripMenuItem.Text = "10 bilder"
        '
        'FF20pixToolStripMenuItem
        '
        Me.FF20pixToolStripMenuItem.Name = "FF20pixToolStripMenuItem"
        Me.FF20pixToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF20pixToolStripMenuItem.Text = "20 bilder"
        '
        'FF50pixToolStripMenuItem
        '
        Me.FF50pixToolStripMenuItem.Name = "FF50pixToolStripMenuItem"
        Me.FF50pixToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FF50pixToolStripMenuItem.Text = "50 bilder"
        '
        'SorteraIFolderToolStripMenuItem
        '
        Me.SorteraIFolderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilnamnToolStripMenuItem, Me.DatumToolStripMenuItem})
        Me.SorteraIFolderToolStripMenuItem.Name = "SorteraIFolderToolStripMenuItem"
        Me.SorteraIFolderToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SorteraIFolderToolStripMenuItem.Text = "Sortera i mapp"
        '
        'FilnamnToolStripMenuItem
        '
        Me.FilnamnToolStripMenuItem.Checked = True
        Me.FilnamnToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FilnamnToolStripMenuItem.Name = "FilnamnToolStripMenuItem"
        Me.FilnamnToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.FilnamnToolStripMenuItem.Text = "Filnamn"
        '
        'DatumToolStripMenuItem
        '
        Me.DatumToolStripMenuItem.Name = "DatumToolStripMenuItem"
        Me.DatumToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.DatumToolStripMenuItem.Text = "Datum"
        '
        'LanguagesToolStripMenuItem
        '
        Me.LanguagesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SvenskaToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.LanguagesToolStripMenuItem.Name = "LanguagesToolStripMenuItem"
        Me.LanguagesToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.LanguagesToolStripMenuItem.Text = "Languages"
        '
        'SvenskaToolStripMenuItem
        '
        Me.SvenskaToolStripMenuItem.Checked = True
        Me.SvenskaToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SvenskaToolStripMenuItem.Name = "SvenskaToolStripMenuItem"
        Me.SvenskaToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.SvenskaToolStripMenuItem.Text = "Svenska"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'HjälpToolStripMenuItem
        '
        Me.HjälpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OmProgramvaranToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.HjälpToolStripMenuItem.Name = "HjälpToolStripMenuItem"
        Me.HjälpToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.HjälpToolStripMenuItem.Text = "Hjälp"
        '
        'OmProgramvaranToolStripMenuItem
        '
        Me.OmProgramvaranToolStripMenuItem.Name = "OmProgramvaranToolStripMenuItem"
        Me.OmProgramvaranToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.OmProgramvaranToolStripMenuItem.Text = "Om Programvaran"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.HelpToolStripMenuItem.Text = "Hjälp"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripFilename, Me.StatusStripCurrentpicNumber, Me.StatusStripLink})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 617)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(977, 22)
        Me.StatusStrip1.TabIndex = 45
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusStripFilename
        '
        Me.StatusStripFilename.Name = "StatusStripFilename"
        Me.StatusStripFilename.Size = New System.Drawing.Size(125, 17)
        Me.StatusStripFilename.Text = "Inga bilder i denna mapp"
        '
        'StatusStripCurrentpicNumber
        '
        Me.StatusStripCurrentpicNumber.Name = "StatusStripCurrentpicNumber"
        Me.StatusStripCurrentpicNumber.Size = New System.Drawing.Size(56, 17)
        Me.StatusStripCurrentpicNumber.Text = "Bild x av y"
        '
        'StatusStripLink
        '
        Me.StatusStripLink.IsLink = True
        Me.StatusStripLink.Name = "StatusStripLink"
        Me.StatusStripLink.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.StatusStripLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStripLink.Size = New System.Drawing.Size(114, 17)
        Me.StatusStripLink.Text = "www.velretia.example"
        Me.StatusStripLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxSavePath
        '
        Me.ComboBoxSavePath.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ComboBoxSavePath.FormattingEnabled = True
        Me.ComboBoxSavePath.Location = New System.Drawing.Point(435, 547)
        Me.ComboBoxSavePath.Name = "ComboBoxSavePath"
        Me.ComboBoxSavePath.Size = New System.Drawing.Size(304, 21)
        Me.ComboBoxSavePath.TabIndex = 46
        Me.ComboBoxSavePath.Text = "C:\"
        '
        'ComboBoxBasePath
        '
        Me.ComboBoxBasePath.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ComboBoxBasePath.FormattingEnabled = True
        Me.ComboBoxBasePath.Location = New System.Drawing.Point(28, 574)
        Me.ComboBoxBasePath.Name = "ComboBoxBasePath"
        Me.ComboBoxBasePath.Size = New System.Drawing.Size(354, 21)
        Me.ComboBoxBasePath.TabIndex = 47
        Me.ComboBoxBasePath.Text = "C:\"
        '
        'CheckBoxResizePic
        '
        Me.CheckBoxResizePic.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CheckBoxResizePic.Checked = True
        Me.CheckBoxResizePic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxResizePic.Location = New System.Drawing.Point(828, 579)
        Me.CheckBoxResizePic.Name = "CheckBoxResizePic"
        Me.CheckBoxResizePic.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBoxResizePic.Size = New System.Drawing.Size(136, 24)
        Me.CheckBoxResizePic.TabIndex = 48
        Me.CheckBoxResizePic.Text = "Ändra storlek"
        '
        'PictureBoxSplash
        '
        Me.PictureBoxSplash.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxSplash.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxSplash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplash.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PictureBoxSplash.Enabled = False
        Me.PictureBoxSplash.Image = CType(resources.GetObject("PictureBoxSplash.Image"), System.Drawing.Image)
        Me.PictureBoxSplash.InitialImage = Nothing
        Me.PictureBoxSplash.Location = New System.Drawing.Point(0, 27)
        Me.PictureBoxSplash.Name = "PictureBoxSplash"
        Me.PictureBoxSplash.Size = New System.Drawing.Size(977, 471)
        Me.PictureBoxSplash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxSplash.TabIndex = 49
        Me.PictureBoxSplash.TabStop = False
        Me.PictureBoxSplash.Visible = False
        '
        'ButtonDeletePic
        '
        Me.ButtonDeletePic.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonDeletePic.Enabled = False
        Me.ButtonDeletePic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeletePic.Image = CType(resources.GetObject("ButtonDeletePic.Image"), System.Drawing.Image)
        Me.ButtonDeletePic.Location = New System.Drawing.Point(27, 513)
        Me.ButtonDeletePic.Name = "ButtonDeletePic"
        Me.ButtonDeletePic.Size = New System.Drawing.Size(40, 40)
        Me.ButtonDeletePic.TabIndex = 38
        '
        'ButtonNext10proc
        '
        Me.ButtonNext10proc.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonNext10proc.Enabled = False
        Me.ButtonNext10proc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNext10proc.Image = CType(resources.GetObject("ButtonNext10proc.Image"), System.Drawing.Image)
        Me.ButtonNext10proc.Location = New System.Drawing.Point(371, 513)
        Me.ButtonNext10proc.Name = "ButtonNext10proc"
        Me.ButtonNext10proc.Size = New System.Drawing.Size(40, 40)
        Me.ButtonNext10proc.TabIndex = 37
        Me.ButtonNext10proc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ButtonPrev10Proc
        '
        Me.ButtonPrev10Proc.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonPrev10Proc.Enabled = False
        Me.ButtonPrev10Proc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrev10Proc.Image = CType(resources.GetObject("ButtonPrev10Proc.Image"), System.Drawing.Image)
        Me.ButtonPrev10Proc.Location = New System.Drawing.Point(131, 513)
        Me.ButtonPrev10Proc.Name = "ButtonPrev10Proc"
        Me.ButtonPrev10Proc.Size = New System.Drawing.Size(40, 40)
        Me.ButtonPrev10Proc.TabIndex = 36
        '
        'ButtonNext
        '
        Me.ButtonNext.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonNext.Enabled = False
        Me.ButtonNext.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNext.Image = CType(resources.GetObject("ButtonNext.Image"), System.Drawing.Image)
        Me.ButtonNext.Location = New System.Drawing.Point(323, 513)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(40, 40)
        Me.ButtonNext.TabIndex = 22
        '
        'ButtonPrevious
        '
        Me.ButtonPrevious.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonPrevious.Enabled = False
        Me.ButtonPrevious.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrevious.Image = CType(resources.GetObject("ButtonPrevious.Image"), System.Drawing.Image)
        Me.ButtonPrevious.Location = New System.Drawing.Point(179, 513)
        Me.ButtonPrevious.Name = "ButtonPrevious"
        Me.ButtonPrevious.Size = New System.Drawing.Size(40, 40)
        Me.ButtonPrevious.TabIndex = 21
        '
        'ButtonRotRight
        '
        Me.ButtonRotRight.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonRotRight.Enabled = False
        Me.ButtonRotRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRotRight.Image = CType(resources.GetObject("ButtonRotRight.Image"), System.Drawing.Image)
        Me.ButtonRotRight.Location = New System.Drawing.Point(227, 513)
        Me.ButtonRotRight.Name = "ButtonRotRight"
        Me.ButtonRotRight.Size = New System.Drawing.Size(40, 40)
        Me.ButtonRotRight.TabIndex = 20
        '
        'ButtonRotLeft
        '
        Me.ButtonRotLeft.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonRotLeft.Enabled = False
        Me.ButtonRotLeft.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRotLeft.Image = CType(resources.GetObject("ButtonRotLeft.Image"), System.Drawing.Image)
        Me.ButtonRotLeft.Location = New System.Drawing.Point(275, 513)
        Me.ButtonRotLeft.Name = "ButtonRotLeft"
        Me.ButtonRotLeft.Size = New System.Drawing.Size(40, 40)
        Me.ButtonRotLeft.TabIndex = 14
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Desktop
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(62, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(895, 397)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(977, 639)
        Me.Controls.Add(Me.PictureBoxSplash)
        Me.Controls.Add(Me.CheckBoxResizePic)
        Me.Controls.Add(Me.ComboBoxBasePath)
        Me.Controls.Add(Me.ComboBoxSavePath)
        Me.Controls.Add(Me.ButtonDeletePic)
        Me.Controls.Add(Me.ButtonNext10proc)
        Me.Controls.Add(Me.ButtonPrev10Proc)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.ButtonPrevious)
        Me.Controls.Add(Me.ButtonRotRight)
        Me.Controls.Add(Me.ButtonRotLeft)
        Me.Controls.Add(Me.ButtonChangeDestPath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TrackBarCropRight)
        Me.Controls.Add(Me.TrackBarCropLeft)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TrackBarCropUp)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.labeldebug)
        Me.Controls.Add(Me.CheckBoxIncreaseSmallPic)
        Me.Controls.Add(Me.TrackBarCropLow)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDownMaxHeight)
        Me.Controls.Add(Me.NumericUpDownMaxWidth)
        Me.Controls.Add(Me.ButtonChangeBasePath)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TextboxSavename)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bildbanksgeneratorn BBG 1.0.1"
        CType(Me.NumericUpDownMaxWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMaxHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarCropRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarCropLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarCropLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarCropUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBoxSplash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents TextboxSavename As System.Windows.Forms.TextBox
    Friend WithEvents ButtonRotLeft As System.Windows.Forms.Button
    Friend WithEvents ButtonRotRight As System.Windows.Forms.Button
    Friend WithEvents ButtonPrevious As System.Windows.Forms.Button
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonChangeBasePath As System.Windows.Forms.Button
    Friend WithEvents ButtonChangeDestPath As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownMaxWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMaxHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBarCropRight As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarCropLeft As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarCropLow As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarCropUp As System.Windows.Forms.TrackBar
    Friend WithEvents ButtonPrev10Proc As System.Windows.Forms.Button
    Friend WithEvents ButtonNext10proc As System.Windows.Forms.Button
    Friend WithEvents ButtonDeletePic As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents labeldebug As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArkivToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LanguagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SvenskaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinjalerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HjälpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvslutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OmProgramvaranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparaInställningarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HämtaInställningarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStripFilename As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStripCurrentpicNumber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStripLink As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ComboBoxSavePath As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBasePath As System.Windows.Forms.ComboBox
    Friend WithEvents ChangeFFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FF5prcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FF10prcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FF20prcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FF5pixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FF10pixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FF20pixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FF50pixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SorteraIFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilnamnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BildformatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JPEGToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PNGToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiffToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BMPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxResizePic As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBoxSplash As System.Windows.Forms.PictureBox
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxIncreaseSmallPic As System.Windows.Forms.CheckBox
End Class
