Partial Class photoHelper
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(photoHelper))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picRemEXIF = New System.Windows.Forms.PictureBox()
        Me.picExifInfo = New System.Windows.Forms.PictureBox()
        Me.picFullScreen = New System.Windows.Forms.PictureBox()
        Me.picBranding = New System.Windows.Forms.PictureBox()
        Me.picAuthor = New System.Windows.Forms.PictureBox()
        Me.picTitle = New System.Windows.Forms.PictureBox()
        Me.picDateTaken = New System.Windows.Forms.PictureBox()
        Me.picSynchEXIF = New System.Windows.Forms.PictureBox()
        Me.picRotateSynch90 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picRotateSynch270 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbToolHelp = New System.Windows.Forms.Label()
        Me.lbExifDimensionsLB = New System.Windows.Forms.Label()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSourceSelect = New System.Windows.Forms.PictureBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.mnuFleContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenSourceFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowFScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbPhotoDimensionsLB = New System.Windows.Forms.Label()
        Me.lbModelLB = New System.Windows.Forms.Label()
        Me.lbCameraLB = New System.Windows.Forms.Label()
        Me.lbTakenDateLB = New System.Windows.Forms.Label()
        Me.lbApertureLB = New System.Windows.Forms.Label()
        Me.lbShutterLB = New System.Windows.Forms.Label()
        Me.lbFlashUsedLB = New System.Windows.Forms.Label()
        Me.lbISOLB = New System.Windows.Forms.Label()
        Me.lbLightSourceLB = New System.Windows.Forms.Label()
        Me.lbDescriptionLB = New System.Windows.Forms.Label()
        Me.lbTitleLB = New System.Windows.Forms.Label()
        Me.lbCameraPositionLB = New System.Windows.Forms.Label()
        Me.lbExifDimensions = New System.Windows.Forms.Label()
        Me.lbPhotoDimensions = New System.Windows.Forms.Label()
        Me.lbAperture = New System.Windows.Forms.Label()
        Me.lbTakenDate = New System.Windows.Forms.Label()
        Me.lbCameraPosition = New System.Windows.Forms.Label()
        Me.lbCamera = New System.Windows.Forms.Label()
        Me.lbModel = New System.Windows.Forms.Label()
        Me.lbShutter = New System.Windows.Forms.Label()
        Me.lbISO = New System.Windows.Forms.Label()
        Me.lbFlashUsed = New System.Windows.Forms.Label()
        Me.lbLightSource = New System.Windows.Forms.Label()
        Me.lbDescription = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbFocalLength = New System.Windows.Forms.Label()
        Me.lbFocalLengthLB = New System.Windows.Forms.Label()
        Me.lb35FocalLenght = New System.Windows.Forms.Label()
        Me.lb35FocalLenghtLB = New System.Windows.Forms.Label()
        Me.lbContrast = New System.Windows.Forms.Label()
        Me.lbContrastLB = New System.Windows.Forms.Label()
        Me.lbWhiteBalance = New System.Windows.Forms.Label()
        Me.lbWhiteBalanceLB = New System.Windows.Forms.Label()
        Me.lbAuthor = New System.Windows.Forms.Label()
        Me.lbAuthorLB = New System.Windows.Forms.Label()
        Me.tmrReSynch = New System.Windows.Forms.Timer(Me.components)
        Me.panPhoto = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picSubFoldersCheck = New System.Windows.Forms.PictureBox()
        Me.lbSubFoldersInclude = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txPath = New System.Windows.Forms.TextBox()
        Me.panAd = New System.Windows.Forms.Panel()
        Me.webCylaZaAds = New System.Windows.Forms.WebBrowser()
        Me.panFileList = New System.Windows.Forms.Panel()
        Me.lstFiles = New System.Windows.Forms.ListView()
        Me.hdrName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdrDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdrOrientation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdrPath = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlProgress = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.picProgress = New System.Windows.Forms.PictureBox()
        Me.sbarStripPhHelper = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3.SuspendLayout()
        CType(Me.picRemEXIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBranding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDateTaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSynchEXIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateSynch90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateSynch270, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSourceSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuFleContext.SuspendLayout()
        Me.panPhoto.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.picSubFoldersCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAd.SuspendLayout()
        Me.panFileList.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripPhHelper.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.picRemEXIF)
        Me.Panel3.Controls.Add(Me.picExifInfo)
        Me.Panel3.Controls.Add(Me.picFullScreen)
        Me.Panel3.Controls.Add(Me.picBranding)
        Me.Panel3.Controls.Add(Me.picAuthor)
        Me.Panel3.Controls.Add(Me.picTitle)
        Me.Panel3.Controls.Add(Me.picDateTaken)
        Me.Panel3.Controls.Add(Me.picSynchEXIF)
        Me.Panel3.Controls.Add(Me.picRotateSynch90)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.picRotateSynch270)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.lbToolHelp)
        Me.Panel3.Location = New System.Drawing.Point(390, 423)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(595, 117)
        Me.Panel3.TabIndex = 3
        '
        'picRemEXIF
        '
        Me.picRemEXIF.BackColor = System.Drawing.Color.Transparent
        Me.picRemEXIF.Image = My.Resources.Resources.btnClearEXIF30
        Me.picRemEXIF.Location = New System.Drawing.Point(165, 70)
        Me.picRemEXIF.Margin = New System.Windows.Forms.Padding(4)
        Me.picRemEXIF.Name = "picRemEXIF"
        Me.picRemEXIF.Size = New System.Drawing.Size(34, 34)
        Me.picRemEXIF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemEXIF.TabIndex = 101
        Me.picRemEXIF.TabStop = False
        '
        'picExifInfo
        '
        Me.picExifInfo.BackColor = System.Drawing.Color.Transparent
        Me.picExifInfo.Image = My.Resources.Resources.btnExif30
        Me.picExifInfo.Location = New System.Drawing.Point(125, 70)
        Me.picExifInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.picExifInfo.Name = "picExifInfo"
        Me.picExifInfo.Size = New System.Drawing.Size(34, 34)
        Me.picExifInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExifInfo.TabIndex = 100
        Me.picExifInfo.TabStop = False
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Transparent
        Me.picFullScreen.Image = My.Resources.Resources.bntFullScreen30
        Me.picFullScreen.Location = New System.Drawing.Point(85, 70)
        Me.picFullScreen.Margin = New System.Windows.Forms.Padding(4)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(34, 34)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 99
        Me.picFullScreen.TabStop = False
        '
        'picBranding
        '
        Me.picBranding.BackColor = System.Drawing.Color.Transparent
        Me.picBranding.Image = My.Resources.Resources.bntWatermark30
        Me.picBranding.Location = New System.Drawing.Point(165, 28)
        Me.picBranding.Margin = New System.Windows.Forms.Padding(4)
        Me.picBranding.Name = "picBranding"
        Me.picBranding.Size = New System.Drawing.Size(34, 34)
        Me.picBranding.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBranding.TabIndex = 98
        Me.picBranding.TabStop = False
        '
        'picAuthor
        '
        Me.picAuthor.BackColor = System.Drawing.Color.Transparent
        Me.picAuthor.Image = My.Resources.Resources.btnAuthor30
        Me.picAuthor.Location = New System.Drawing.Point(45, 70)
        Me.picAuthor.Margin = New System.Windows.Forms.Padding(4)
        Me.picAuthor.Name = "picAuthor"
        Me.picAuthor.Size = New System.Drawing.Size(34, 34)
        Me.picAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthor.TabIndex = 97
        Me.picAuthor.TabStop = False
        '
        'picTitle
        '
        Me.picTitle.BackColor = System.Drawing.Color.Transparent
        Me.picTitle.Image = My.Resources.Resources.btnTitle30
        Me.picTitle.Location = New System.Drawing.Point(5, 70)
        Me.picTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(34, 34)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitle.TabIndex = 96
        Me.picTitle.TabStop = False
        '
        'picDateTaken
        '
        Me.picDateTaken.BackColor = System.Drawing.Color.Transparent
        Me.picDateTaken.Image = My.Resources.Resources.bntPicDate30
        Me.picDateTaken.Location = New System.Drawing.Point(125, 28)
        Me.picDateTaken.Margin = New System.Windows.Forms.Padding(4)
        Me.picDateTaken.Name = "picDateTaken"
        Me.picDateTaken.Size = New System.Drawing.Size(34, 34)
        Me.picDateTaken.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDateTaken.TabIndex = 95
        Me.picDateTaken.TabStop = False
        '
        'picSynchEXIF
        '
        Me.picSynchEXIF.BackColor = System.Drawing.Color.Transparent
        Me.picSynchEXIF.Image = My.Resources.Resources.btnSynchEXIF30
        Me.picSynchEXIF.Location = New System.Drawing.Point(85, 28)
        Me.picSynchEXIF.Margin = New System.Windows.Forms.Padding(4)
        Me.picSynchEXIF.Name = "picSynchEXIF"
        Me.picSynchEXIF.Size = New System.Drawing.Size(34, 34)
        Me.picSynchEXIF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSynchEXIF.TabIndex = 94
        Me.picSynchEXIF.TabStop = False
        '
        'picRotateSynch90
        '
        Me.picRotateSynch90.BackColor = System.Drawing.Color.Transparent
        Me.picRotateSynch90.Image = My.Resources.Resources.bntRotateRight30
        Me.picRotateSynch90.Location = New System.Drawing.Point(45, 28)
        Me.picRotateSynch90.Margin = New System.Windows.Forms.Padding(4)
        Me.picRotateSynch90.Name = "picRotateSynch90"
        Me.picRotateSynch90.Size = New System.Drawing.Size(34, 34)
        Me.picRotateSynch90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateSynch90.TabIndex = 93
        Me.picRotateSynch90.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(84, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(315, 13)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "(your free version does not support batch processing tools)."
        '
        'picRotateSynch270
        '
        Me.picRotateSynch270.Image = My.Resources.Resources.bntRotateLeft30
        Me.picRotateSynch270.Location = New System.Drawing.Point(5, 28)
        Me.picRotateSynch270.Margin = New System.Windows.Forms.Padding(4)
        Me.picRotateSynch270.Name = "picRotateSynch270"
        Me.picRotateSynch270.Size = New System.Drawing.Size(34, 34)
        Me.picRotateSynch270.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateSynch270.TabIndex = 1
        Me.picRotateSynch270.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Cyan
        Me.Label1.Location = New System.Drawing.Point(5, 1)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "EXIF TOOLS"
        '
        'lbToolHelp
        '
        Me.lbToolHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbToolHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbToolHelp.Location = New System.Drawing.Point(203, 24)
        Me.lbToolHelp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbToolHelp.Name = "lbToolHelp"
        Me.lbToolHelp.Size = New System.Drawing.Size(388, 87)
        Me.lbToolHelp.TabIndex = 90
        '
        'lbExifDimensionsLB
        '
        Me.lbExifDimensionsLB.AutoSize = True
        Me.lbExifDimensionsLB.BackColor = System.Drawing.Color.Transparent
        Me.lbExifDimensionsLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExifDimensionsLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbExifDimensionsLB.Location = New System.Drawing.Point(747, 40)
        Me.lbExifDimensionsLB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbExifDimensionsLB.Name = "lbExifDimensionsLB"
        Me.lbExifDimensionsLB.Size = New System.Drawing.Size(94, 13)
        Me.lbExifDimensionsLB.TabIndex = 4
        Me.lbExifDimensionsLB.Text = "EXIF Dimensions:"
        '
        'lbDragBar
        '
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(2, 2)
        Me.lbDragBar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(120, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(996, 31)
        Me.lbDragBar.TabIndex = 53
        Me.lbDragBar.Text = "cylaZa PHOTO HELPER- BY Custom BrideLor Inc."
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbDragBar, "Move" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Press and hold left button of your mouse to move the window")
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picLogo.Image = My.Resources.Resources.cylaZaLogo
        Me.picLogo.Location = New System.Drawing.Point(35, 2)
        Me.picLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(78, 30)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 54
        Me.picLogo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLogo, "Our Web Site" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Go To Custom BrideLor' web site.")
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picExit.Image = My.Resources.Resources.roundExit30_MOver
        Me.picExit.Location = New System.Drawing.Point(968, 4)
        Me.picExit.Margin = New System.Windows.Forms.Padding(4)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(28, 28)
        Me.picExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExit.TabIndex = 52
        Me.picExit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExit, "Exit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Close Photo Helper Application.")
        '
        'picCancel
        '
        Me.picCancel.Image = My.Resources.Resources.StopCircleShadowSM
        Me.picCancel.Location = New System.Drawing.Point(295, 44)
        Me.picCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 7
        Me.picCancel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCancel, "Select Source" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please browse to select" & _
        " source folder with your photos (*.jpg, *.jpeg).")
        Me.picCancel.Visible = False
        '
        'picSourceSelect
        '
        Me.picSourceSelect.Image = My.Resources.Resources.btnGetFiles30
        Me.picSourceSelect.Location = New System.Drawing.Point(333, 43)
        Me.picSourceSelect.Margin = New System.Windows.Forms.Padding(4)
        Me.picSourceSelect.Name = "picSourceSelect"
        Me.picSourceSelect.Size = New System.Drawing.Size(30, 30)
        Me.picSourceSelect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSourceSelect.TabIndex = 6
        Me.picSourceSelect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSourceSelect, "Select Source" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please browse to select" & _
        " source folder with your photos (*.jpg, *.jpeg).")
        '
        'picPhoto
        '
        Me.picPhoto.BackgroundImage = My.Resources.Resources.NoImage
        Me.picPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPhoto.ContextMenuStrip = Me.mnuFleContext
        Me.picPhoto.Location = New System.Drawing.Point(6, 6)
        Me.picPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(336, 247)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPhoto, "Full Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the picture" & _
        " to show full screen preview.")
        '
        'mnuFleContext
        '
        Me.mnuFleContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenSourceFolder, Me.mnuShowFScreen})
        Me.mnuFleContext.Name = "mnuFleContext"
        Me.mnuFleContext.Size = New System.Drawing.Size(183, 56)
        '
        'mnuOpenSourceFolder
        '
        Me.mnuOpenSourceFolder.Image = My.Resources.Resources.menuFolder20
        Me.mnuOpenSourceFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuOpenSourceFolder.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuOpenSourceFolder.Name = "mnuOpenSourceFolder"
        Me.mnuOpenSourceFolder.Size = New System.Drawing.Size(182, 26)
        Me.mnuOpenSourceFolder.Text = "Open Source Folder"
        '
        'mnuShowFScreen
        '
        Me.mnuShowFScreen.Image = My.Resources.Resources.menuFullScreen20
        Me.mnuShowFScreen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuShowFScreen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuShowFScreen.Name = "mnuShowFScreen"
        Me.mnuShowFScreen.Size = New System.Drawing.Size(182, 26)
        Me.mnuShowFScreen.Text = "Show In Full-Screen"
        '
        'lbPhotoDimensionsLB
        '
        Me.lbPhotoDimensionsLB.AutoSize = True
        Me.lbPhotoDimensionsLB.BackColor = System.Drawing.Color.Transparent
        Me.lbPhotoDimensionsLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPhotoDimensionsLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbPhotoDimensionsLB.Location = New System.Drawing.Point(747, 57)
        Me.lbPhotoDimensionsLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbPhotoDimensionsLB.Name = "lbPhotoDimensionsLB"
        Me.lbPhotoDimensionsLB.Size = New System.Drawing.Size(102, 13)
        Me.lbPhotoDimensionsLB.TabIndex = 66
        Me.lbPhotoDimensionsLB.Text = "Photo Dimensions:"
        '
        'lbModelLB
        '
        Me.lbModelLB.AutoSize = True
        Me.lbModelLB.BackColor = System.Drawing.Color.Transparent
        Me.lbModelLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbModelLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbModelLB.Location = New System.Drawing.Point(746, 142)
        Me.lbModelLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbModelLB.Name = "lbModelLB"
        Me.lbModelLB.Size = New System.Drawing.Size(43, 13)
        Me.lbModelLB.TabIndex = 67
        Me.lbModelLB.Text = "Model:"
        '
        'lbCameraLB
        '
        Me.lbCameraLB.AutoSize = True
        Me.lbCameraLB.BackColor = System.Drawing.Color.Transparent
        Me.lbCameraLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCameraLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbCameraLB.Location = New System.Drawing.Point(746, 125)
        Me.lbCameraLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbCameraLB.Name = "lbCameraLB"
        Me.lbCameraLB.Size = New System.Drawing.Size(49, 13)
        Me.lbCameraLB.TabIndex = 69
        Me.lbCameraLB.Text = "Camera:"
        '
        'lbTakenDateLB
        '
        Me.lbTakenDateLB.AutoSize = True
        Me.lbTakenDateLB.BackColor = System.Drawing.Color.Transparent
        Me.lbTakenDateLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTakenDateLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbTakenDateLB.Location = New System.Drawing.Point(747, 74)
        Me.lbTakenDateLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbTakenDateLB.Name = "lbTakenDateLB"
        Me.lbTakenDateLB.Size = New System.Drawing.Size(67, 13)
        Me.lbTakenDateLB.TabIndex = 68
        Me.lbTakenDateLB.Text = "Taken Date:"
        '
        'lbApertureLB
        '
        Me.lbApertureLB.AutoSize = True
        Me.lbApertureLB.BackColor = System.Drawing.Color.Transparent
        Me.lbApertureLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbApertureLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbApertureLB.Location = New System.Drawing.Point(746, 176)
        Me.lbApertureLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbApertureLB.Name = "lbApertureLB"
        Me.lbApertureLB.Size = New System.Drawing.Size(99, 13)
        Me.lbApertureLB.TabIndex = 72
        Me.lbApertureLB.Text = "Aperture (F-Stop):"
        '
        'lbShutterLB
        '
        Me.lbShutterLB.AutoSize = True
        Me.lbShutterLB.BackColor = System.Drawing.Color.Transparent
        Me.lbShutterLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShutterLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbShutterLB.Location = New System.Drawing.Point(746, 159)
        Me.lbShutterLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbShutterLB.Name = "lbShutterLB"
        Me.lbShutterLB.Size = New System.Drawing.Size(81, 13)
        Me.lbShutterLB.TabIndex = 71
        Me.lbShutterLB.Text = "Shutter Speed:"
        '
        'lbFlashUsedLB
        '
        Me.lbFlashUsedLB.AutoSize = True
        Me.lbFlashUsedLB.BackColor = System.Drawing.Color.Transparent
        Me.lbFlashUsedLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbFlashUsedLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbFlashUsedLB.Location = New System.Drawing.Point(746, 210)
        Me.lbFlashUsedLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbFlashUsedLB.Name = "lbFlashUsedLB"
        Me.lbFlashUsedLB.Size = New System.Drawing.Size(36, 13)
        Me.lbFlashUsedLB.TabIndex = 70
        Me.lbFlashUsedLB.Text = "Flash:"
        '
        'lbISOLB
        '
        Me.lbISOLB.AutoSize = True
        Me.lbISOLB.BackColor = System.Drawing.Color.Transparent
        Me.lbISOLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbISOLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbISOLB.Location = New System.Drawing.Point(746, 193)
        Me.lbISOLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbISOLB.Name = "lbISOLB"
        Me.lbISOLB.Size = New System.Drawing.Size(62, 13)
        Me.lbISOLB.TabIndex = 75
        Me.lbISOLB.Text = "ISO Speed:"
        '
        'lbLightSourceLB
        '
        Me.lbLightSourceLB.AutoSize = True
        Me.lbLightSourceLB.BackColor = System.Drawing.Color.Transparent
        Me.lbLightSourceLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLightSourceLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbLightSourceLB.Location = New System.Drawing.Point(746, 227)
        Me.lbLightSourceLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbLightSourceLB.Name = "lbLightSourceLB"
        Me.lbLightSourceLB.Size = New System.Drawing.Size(72, 13)
        Me.lbLightSourceLB.TabIndex = 74
        Me.lbLightSourceLB.Text = "Light Source:"
        '
        'lbDescriptionLB
        '
        Me.lbDescriptionLB.AutoSize = True
        Me.lbDescriptionLB.BackColor = System.Drawing.Color.Transparent
        Me.lbDescriptionLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbDescriptionLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbDescriptionLB.Location = New System.Drawing.Point(746, 312)
        Me.lbDescriptionLB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDescriptionLB.Name = "lbDescriptionLB"
        Me.lbDescriptionLB.Size = New System.Drawing.Size(68, 13)
        Me.lbDescriptionLB.TabIndex = 73
        Me.lbDescriptionLB.Text = "Description:"
        '
        'lbTitleLB
        '
        Me.lbTitleLB.AutoSize = True
        Me.lbTitleLB.BackColor = System.Drawing.Color.Transparent
        Me.lbTitleLB.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitleLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbTitleLB.Location = New System.Drawing.Point(387, 404)
        Me.lbTitleLB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTitleLB.Name = "lbTitleLB"
        Me.lbTitleLB.Size = New System.Drawing.Size(33, 15)
        Me.lbTitleLB.TabIndex = 76
        Me.lbTitleLB.Text = "Title:"
        Me.lbTitleLB.Visible = False
        '
        'lbCameraPositionLB
        '
        Me.lbCameraPositionLB.AutoSize = True
        Me.lbCameraPositionLB.BackColor = System.Drawing.Color.Transparent
        Me.lbCameraPositionLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCameraPositionLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbCameraPositionLB.Location = New System.Drawing.Point(746, 108)
        Me.lbCameraPositionLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbCameraPositionLB.Name = "lbCameraPositionLB"
        Me.lbCameraPositionLB.Size = New System.Drawing.Size(93, 13)
        Me.lbCameraPositionLB.TabIndex = 77
        Me.lbCameraPositionLB.Text = "Camera Position:"
        '
        'lbExifDimensions
        '
        Me.lbExifDimensions.BackColor = System.Drawing.Color.Transparent
        Me.lbExifDimensions.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExifDimensions.ForeColor = System.Drawing.Color.Teal
        Me.lbExifDimensions.Location = New System.Drawing.Point(848, 40)
        Me.lbExifDimensions.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbExifDimensions.Name = "lbExifDimensions"
        Me.lbExifDimensions.Size = New System.Drawing.Size(144, 16)
        Me.lbExifDimensions.TabIndex = 78
        '
        'lbPhotoDimensions
        '
        Me.lbPhotoDimensions.BackColor = System.Drawing.Color.Transparent
        Me.lbPhotoDimensions.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPhotoDimensions.ForeColor = System.Drawing.Color.Teal
        Me.lbPhotoDimensions.Location = New System.Drawing.Point(856, 57)
        Me.lbPhotoDimensions.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbPhotoDimensions.Name = "lbPhotoDimensions"
        Me.lbPhotoDimensions.Size = New System.Drawing.Size(136, 16)
        Me.lbPhotoDimensions.TabIndex = 79
        '
        'lbAperture
        '
        Me.lbAperture.BackColor = System.Drawing.Color.Transparent
        Me.lbAperture.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAperture.ForeColor = System.Drawing.Color.Teal
        Me.lbAperture.Location = New System.Drawing.Point(853, 176)
        Me.lbAperture.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbAperture.Name = "lbAperture"
        Me.lbAperture.Size = New System.Drawing.Size(139, 16)
        Me.lbAperture.TabIndex = 80
        '
        'lbTakenDate
        '
        Me.lbTakenDate.BackColor = System.Drawing.Color.Transparent
        Me.lbTakenDate.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTakenDate.ForeColor = System.Drawing.Color.Teal
        Me.lbTakenDate.Location = New System.Drawing.Point(821, 74)
        Me.lbTakenDate.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbTakenDate.Name = "lbTakenDate"
        Me.lbTakenDate.Size = New System.Drawing.Size(171, 16)
        Me.lbTakenDate.TabIndex = 81
        '
        'lbCameraPosition
        '
        Me.lbCameraPosition.BackColor = System.Drawing.Color.Transparent
        Me.lbCameraPosition.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCameraPosition.ForeColor = System.Drawing.Color.Teal
        Me.lbCameraPosition.Location = New System.Drawing.Point(847, 108)
        Me.lbCameraPosition.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbCameraPosition.Name = "lbCameraPosition"
        Me.lbCameraPosition.Size = New System.Drawing.Size(145, 16)
        Me.lbCameraPosition.TabIndex = 82
        '
        'lbCamera
        '
        Me.lbCamera.BackColor = System.Drawing.Color.Transparent
        Me.lbCamera.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCamera.ForeColor = System.Drawing.Color.Teal
        Me.lbCamera.Location = New System.Drawing.Point(803, 125)
        Me.lbCamera.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbCamera.Name = "lbCamera"
        Me.lbCamera.Size = New System.Drawing.Size(189, 16)
        Me.lbCamera.TabIndex = 83
        '
        'lbModel
        '
        Me.lbModel.BackColor = System.Drawing.Color.Transparent
        Me.lbModel.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbModel.ForeColor = System.Drawing.Color.Teal
        Me.lbModel.Location = New System.Drawing.Point(797, 142)
        Me.lbModel.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbModel.Name = "lbModel"
        Me.lbModel.Size = New System.Drawing.Size(195, 16)
        Me.lbModel.TabIndex = 84
        '
        'lbShutter
        '
        Me.lbShutter.BackColor = System.Drawing.Color.Transparent
        Me.lbShutter.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShutter.ForeColor = System.Drawing.Color.Teal
        Me.lbShutter.Location = New System.Drawing.Point(835, 159)
        Me.lbShutter.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbShutter.Name = "lbShutter"
        Me.lbShutter.Size = New System.Drawing.Size(157, 16)
        Me.lbShutter.TabIndex = 85
        '
        'lbISO
        '
        Me.lbISO.BackColor = System.Drawing.Color.Transparent
        Me.lbISO.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbISO.ForeColor = System.Drawing.Color.Teal
        Me.lbISO.Location = New System.Drawing.Point(816, 193)
        Me.lbISO.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbISO.Name = "lbISO"
        Me.lbISO.Size = New System.Drawing.Size(176, 16)
        Me.lbISO.TabIndex = 86
        '
        'lbFlashUsed
        '
        Me.lbFlashUsed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFlashUsed.BackColor = System.Drawing.Color.Transparent
        Me.lbFlashUsed.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFlashUsed.ForeColor = System.Drawing.Color.Teal
        Me.lbFlashUsed.Location = New System.Drawing.Point(790, 210)
        Me.lbFlashUsed.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbFlashUsed.Name = "lbFlashUsed"
        Me.lbFlashUsed.Size = New System.Drawing.Size(202, 16)
        Me.lbFlashUsed.TabIndex = 87
        '
        'lbLightSource
        '
        Me.lbLightSource.BackColor = System.Drawing.Color.Transparent
        Me.lbLightSource.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLightSource.ForeColor = System.Drawing.Color.Teal
        Me.lbLightSource.Location = New System.Drawing.Point(826, 227)
        Me.lbLightSource.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbLightSource.Name = "lbLightSource"
        Me.lbLightSource.Size = New System.Drawing.Size(166, 16)
        Me.lbLightSource.TabIndex = 88
        '
        'lbDescription
        '
        Me.lbDescription.BackColor = System.Drawing.Color.Transparent
        Me.lbDescription.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDescription.ForeColor = System.Drawing.Color.Teal
        Me.lbDescription.Location = New System.Drawing.Point(746, 326)
        Me.lbDescription.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbDescription.Name = "lbDescription"
        Me.lbDescription.Size = New System.Drawing.Size(246, 72)
        Me.lbDescription.TabIndex = 89
        '
        'lbTitle
        '
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.Teal
        Me.lbTitle.Location = New System.Drawing.Point(428, 404)
        Me.lbTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(564, 16)
        Me.lbTitle.TabIndex = 90
        '
        'lbFocalLength
        '
        Me.lbFocalLength.BackColor = System.Drawing.Color.Transparent
        Me.lbFocalLength.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFocalLength.ForeColor = System.Drawing.Color.Teal
        Me.lbFocalLength.Location = New System.Drawing.Point(828, 244)
        Me.lbFocalLength.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbFocalLength.Name = "lbFocalLength"
        Me.lbFocalLength.Size = New System.Drawing.Size(164, 16)
        Me.lbFocalLength.TabIndex = 92
        '
        'lbFocalLengthLB
        '
        Me.lbFocalLengthLB.AutoSize = True
        Me.lbFocalLengthLB.BackColor = System.Drawing.Color.Transparent
        Me.lbFocalLengthLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbFocalLengthLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbFocalLengthLB.Location = New System.Drawing.Point(746, 244)
        Me.lbFocalLengthLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbFocalLengthLB.Name = "lbFocalLengthLB"
        Me.lbFocalLengthLB.Size = New System.Drawing.Size(74, 13)
        Me.lbFocalLengthLB.TabIndex = 91
        Me.lbFocalLengthLB.Text = "Focal Length:"
        '
        'lb35FocalLenght
        '
        Me.lb35FocalLenght.BackColor = System.Drawing.Color.Transparent
        Me.lb35FocalLenght.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb35FocalLenght.ForeColor = System.Drawing.Color.Teal
        Me.lb35FocalLenght.Location = New System.Drawing.Point(863, 261)
        Me.lb35FocalLenght.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lb35FocalLenght.Name = "lb35FocalLenght"
        Me.lb35FocalLenght.Size = New System.Drawing.Size(129, 16)
        Me.lb35FocalLenght.TabIndex = 94
        '
        'lb35FocalLenghtLB
        '
        Me.lb35FocalLenghtLB.AutoSize = True
        Me.lb35FocalLenghtLB.BackColor = System.Drawing.Color.Transparent
        Me.lb35FocalLenghtLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lb35FocalLenghtLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lb35FocalLenghtLB.Location = New System.Drawing.Point(746, 261)
        Me.lb35FocalLenghtLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lb35FocalLenghtLB.Name = "lb35FocalLenghtLB"
        Me.lb35FocalLenghtLB.Size = New System.Drawing.Size(109, 13)
        Me.lb35FocalLenghtLB.TabIndex = 93
        Me.lb35FocalLenghtLB.Text = "35mm Focal Length:"
        '
        'lbContrast
        '
        Me.lbContrast.BackColor = System.Drawing.Color.Transparent
        Me.lbContrast.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbContrast.ForeColor = System.Drawing.Color.Teal
        Me.lbContrast.Location = New System.Drawing.Point(807, 278)
        Me.lbContrast.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbContrast.Name = "lbContrast"
        Me.lbContrast.Size = New System.Drawing.Size(185, 16)
        Me.lbContrast.TabIndex = 96
        '
        'lbContrastLB
        '
        Me.lbContrastLB.AutoSize = True
        Me.lbContrastLB.BackColor = System.Drawing.Color.Transparent
        Me.lbContrastLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbContrastLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbContrastLB.Location = New System.Drawing.Point(746, 278)
        Me.lbContrastLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbContrastLB.Name = "lbContrastLB"
        Me.lbContrastLB.Size = New System.Drawing.Size(53, 13)
        Me.lbContrastLB.TabIndex = 95
        Me.lbContrastLB.Text = "Contrast:"
        '
        'lbWhiteBalance
        '
        Me.lbWhiteBalance.BackColor = System.Drawing.Color.Transparent
        Me.lbWhiteBalance.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWhiteBalance.ForeColor = System.Drawing.Color.Teal
        Me.lbWhiteBalance.Location = New System.Drawing.Point(836, 295)
        Me.lbWhiteBalance.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbWhiteBalance.Name = "lbWhiteBalance"
        Me.lbWhiteBalance.Size = New System.Drawing.Size(156, 16)
        Me.lbWhiteBalance.TabIndex = 98
        '
        'lbWhiteBalanceLB
        '
        Me.lbWhiteBalanceLB.AutoSize = True
        Me.lbWhiteBalanceLB.BackColor = System.Drawing.Color.Transparent
        Me.lbWhiteBalanceLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWhiteBalanceLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbWhiteBalanceLB.Location = New System.Drawing.Point(746, 295)
        Me.lbWhiteBalanceLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbWhiteBalanceLB.Name = "lbWhiteBalanceLB"
        Me.lbWhiteBalanceLB.Size = New System.Drawing.Size(82, 13)
        Me.lbWhiteBalanceLB.TabIndex = 97
        Me.lbWhiteBalanceLB.Text = "White Balance:"
        '
        'lbAuthor
        '
        Me.lbAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthor.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAuthor.ForeColor = System.Drawing.Color.Teal
        Me.lbAuthor.Location = New System.Drawing.Point(798, 91)
        Me.lbAuthor.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbAuthor.Name = "lbAuthor"
        Me.lbAuthor.Size = New System.Drawing.Size(194, 16)
        Me.lbAuthor.TabIndex = 102
        '
        'lbAuthorLB
        '
        Me.lbAuthorLB.AutoSize = True
        Me.lbAuthorLB.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorLB.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthorLB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbAuthorLB.Location = New System.Drawing.Point(747, 91)
        Me.lbAuthorLB.Margin = New System.Windows.Forms.Padding(4, 1, 4, 0)
        Me.lbAuthorLB.Name = "lbAuthorLB"
        Me.lbAuthorLB.Size = New System.Drawing.Size(44, 13)
        Me.lbAuthorLB.TabIndex = 101
        Me.lbAuthorLB.Text = "Author:"
        '
        'tmrReSynch
        '
        Me.tmrReSynch.Interval = 50
        '
        'panPhoto
        '
        Me.panPhoto.BackColor = System.Drawing.Color.Transparent
        Me.panPhoto.BackgroundImage = My.Resources.Resources.PhotoPanelLandscape
        Me.panPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panPhoto.Controls.Add(Me.picPhoto)
        Me.panPhoto.Location = New System.Drawing.Point(387, 40)
        Me.panPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.panPhoto.Name = "panPhoto"
        Me.panPhoto.Size = New System.Drawing.Size(356, 267)
        Me.panPhoto.TabIndex = 65
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = My.Resources.Resources.Panel374x83
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.picSubFoldersCheck)
        Me.Panel4.Controls.Add(Me.lbSubFoldersInclude)
        Me.Panel4.Controls.Add(Me.picCancel)
        Me.Panel4.Controls.Add(Me.picSourceSelect)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.txPath)
        Me.Panel4.Location = New System.Drawing.Point(10, 40)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(374, 83)
        Me.Panel4.TabIndex = 5
        '
        'picSubFoldersCheck
        '
        Me.picSubFoldersCheck.Image = My.Resources.Resources.chkBox18Check
        Me.picSubFoldersCheck.Location = New System.Drawing.Point(7, 49)
        Me.picSubFoldersCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.picSubFoldersCheck.Name = "picSubFoldersCheck"
        Me.picSubFoldersCheck.Size = New System.Drawing.Size(20, 20)
        Me.picSubFoldersCheck.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubFoldersCheck.TabIndex = 0
        Me.picSubFoldersCheck.TabStop = False
        '
        'lbSubFoldersInclude
        '
        Me.lbSubFoldersInclude.BackColor = System.Drawing.Color.Transparent
        Me.lbSubFoldersInclude.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSubFoldersInclude.Location = New System.Drawing.Point(28, 51)
        Me.lbSubFoldersInclude.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSubFoldersInclude.Name = "lbSubFoldersInclude"
        Me.lbSubFoldersInclude.Size = New System.Drawing.Size(220, 18)
        Me.lbSubFoldersInclude.TabIndex = 6
        Me.lbSubFoldersInclude.Text = "Search Sub-Folders For Photos"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(4, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(352, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "[ Please Select Source And Sub-Folder Option For Your Search ]"
        '
        'txPath
        '
        Me.txPath.BackColor = System.Drawing.Color.White
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txPath.ForeColor = System.Drawing.Color.Navy
        Me.txPath.Location = New System.Drawing.Point(7, 26)
        Me.txPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(358, 15)
        Me.txPath.TabIndex = 0
        Me.txPath.Text = "Please make a folder selection"
        '
        'panAd
        '
        Me.panAd.BackColor = System.Drawing.Color.Transparent
        Me.panAd.BackgroundImage = My.Resources.Resources.pelroRiaAdd01
        Me.panAd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panAd.Controls.Add(Me.webCylaZaAds)
        Me.panAd.Location = New System.Drawing.Point(8, 548)
        Me.panAd.Margin = New System.Windows.Forms.Padding(4)
        Me.panAd.Name = "panAd"
        Me.panAd.Size = New System.Drawing.Size(984, 145)
        Me.panAd.TabIndex = 1
        '
        'webCylaZaAds
        '
        Me.webCylaZaAds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCylaZaAds.Location = New System.Drawing.Point(0, 0)
        Me.webCylaZaAds.Margin = New System.Windows.Forms.Padding(0)
        Me.webCylaZaAds.MinimumSize = New System.Drawing.Size(24, 24)
        Me.webCylaZaAds.Name = "webCylaZaAds"
        Me.webCylaZaAds.ScrollBarsEnabled = False
        Me.webCylaZaAds.Size = New System.Drawing.Size(984, 145)
        Me.webCylaZaAds.TabIndex = 0
        Me.webCylaZaAds.Url = New System.Uri("http://www.caldaria.example/phHelpAD.aspx", System.UriKind.Absolute)
        '
        'panFileList
        '
        Me.panFileList.BackColor = System.Drawing.Color.Transparent
        Me.panFileList.BackgroundImage = My.Resources.Resources.Panel374x434
        Me.panFileList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panFileList.Controls.Add(Me.lstFiles)
        Me.panFileList.Controls.Add(Me.pnlProgress)
        Me.panFileList.Location = New System.Drawing.Point(6, 122)
        Me.panFileList.Margin = New System.Windows.Forms.Padding(4)
        Me.panFileList.Name = "panFileList"
        Me.panFileList.Size = New System.Drawing.Size(378, 418)
        Me.panFileList.TabIndex = 0
        '
        'lstFiles
        '
        Me.lstFiles.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstFiles.CausesValidation = False
        Me.lstFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdrName, Me.hdrDate, Me.hdrOrientation, Me.hdrPath})
        Me.lstFiles.ContextMenuStrip = Me.mnuFleContext
        Me.lstFiles.FullRowSelect = True
        Me.lstFiles.HideSelection = False
        Me.lstFiles.Location = New System.Drawing.Point(6, 7)
        Me.lstFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.lstFiles.MultiSelect = False
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.OwnerDraw = True
        Me.lstFiles.Size = New System.Drawing.Size(359, 391)
        Me.lstFiles.TabIndex = 0
        Me.lstFiles.UseCompatibleStateImageBehavior = False
        Me.lstFiles.View = System.Windows.Forms.View.Details
        '
        'hdrName
        '
        Me.hdrName.Text = "FILE"
        Me.hdrName.Width = 81
        '
        'hdrDate
        '
        Me.hdrDate.Text = "DATE"
        Me.hdrDate.Width = 97
        '
        'hdrOrientation
        '
        Me.hdrOrientation.Text = "ORIENTATION"
        Me.hdrOrientation.Width = 95
        '
        'hdrPath
        '
        Me.hdrPath.Text = "PATH"
        Me.hdrPath.Width = 100
        '
        'pnlProgress
        '
        Me.pnlProgress.BackColor = System.Drawing.Color.Transparent
        Me.pnlProgress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlProgress.Controls.Add(Me.PictureBox6)
        Me.pnlProgress.Controls.Add(Me.picProgress)
        Me.pnlProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.pnlProgress.Location = New System.Drawing.Point(8, 401)
        Me.pnlProgress.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(355, 7)
        Me.pnlProgress.TabIndex = 62
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(0, 32)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 6
        Me.PictureBox6.TabStop = False
        '
        'picProgress
        '
        Me.picProgress.BackColor = System.Drawing.Color.Transparent
        Me.picProgress.Image = My.Resources.Resources.BlueGradient
        Me.picProgress.Location = New System.Drawing.Point(0, -2)
        Me.picProgress.Margin = New System.Windows.Forms.Padding(4)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(359, 10)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picProgress.TabIndex = 7
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'sbarStripPhHelper
        '
        Me.sbarStripPhHelper.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStripPhHelper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripPhHelper.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStripPhHelper.Location = New System.Drawing.Point(0, 702)
        Me.sbarStripPhHelper.Name = "sbarStripPhHelper"
        Me.sbarStripPhHelper.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.sbarStripPhHelper.Size = New System.Drawing.Size(1000, 22)
        Me.sbarStripPhHelper.TabIndex = 103
        Me.sbarStripPhHelper.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.sbarStatus.Size = New System.Drawing.Size(45, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.sbarExMsg.Size = New System.Drawing.Size(10, 25)
        Me.sbarExMsg.Visible = False
        '
        'photoHelper
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1000, 724)
        Me.Controls.Add(Me.sbarStripPhHelper)
        Me.Controls.Add(Me.lbAuthor)
        Me.Controls.Add(Me.lbAuthorLB)
        Me.Controls.Add(Me.lbWhiteBalance)
        Me.Controls.Add(Me.lbWhiteBalanceLB)
        Me.Controls.Add(Me.lbContrast)
        Me.Controls.Add(Me.lbContrastLB)
        Me.Controls.Add(Me.lb35FocalLenght)
        Me.Controls.Add(Me.lb35FocalLenghtLB)
        Me.Controls.Add(Me.lbFocalLength)
        Me.Controls.Add(Me.lbFocalLengthLB)
        Me.Controls.Add(Me.lbLightSource)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.lbFlashUsed)
        Me.Controls.Add(Me.lbISO)
        Me.Controls.Add(Me.lbDescription)
        Me.Controls.Add(Me.lbShutter)
        Me.Controls.Add(Me.lbModel)
        Me.Controls.Add(Me.lbCamera)
        Me.Controls.Add(Me.lbCameraPosition)
        Me.Controls.Add(Me.lbTakenDate)
        Me.Controls.Add(Me.lbAperture)
        Me.Controls.Add(Me.lbPhotoDimensions)
        Me.Controls.Add(Me.lbExifDimensions)
        Me.Controls.Add(Me.lbCameraPositionLB)
        Me.Controls.Add(Me.lbISOLB)
        Me.Controls.Add(Me.lbTitleLB)
        Me.Controls.Add(Me.lbLightSourceLB)
        Me.Controls.Add(Me.lbApertureLB)
        Me.Controls.Add(Me.lbDescriptionLB)
        Me.Controls.Add(Me.lbShutterLB)
        Me.Controls.Add(Me.lbFlashUsedLB)
        Me.Controls.Add(Me.lbCameraLB)
        Me.Controls.Add(Me.lbTakenDateLB)
        Me.Controls.Add(Me.lbModelLB)
        Me.Controls.Add(Me.lbPhotoDimensionsLB)
        Me.Controls.Add(Me.panPhoto)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lbExifDimensionsLB)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.panAd)
        Me.Controls.Add(Me.panFileList)
        Me.Controls.Add(Me.lbDragBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "photoHelper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Photo Helper - by Custom BrideLor"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picRemEXIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBranding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDateTaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSynchEXIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateSynch90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateSynch270, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSourceSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuFleContext.ResumeLayout(False)
        Me.panPhoto.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.picSubFoldersCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAd.ResumeLayout(False)
        Me.panFileList.ResumeLayout(False)
        Me.pnlProgress.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripPhHelper.ResumeLayout(False)
        Me.sbarStripPhHelper.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
