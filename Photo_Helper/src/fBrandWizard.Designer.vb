Partial Class fBrandWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fBrandWizard))
        Me.panComposite = New System.Windows.Forms.Panel()
        Me.panMidRight = New System.Windows.Forms.Panel()
        Me.panMidCenter = New System.Windows.Forms.Panel()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.panMidLeft = New System.Windows.Forms.Panel()
        Me.panBottomCenter = New System.Windows.Forms.Panel()
        Me.panBottomRight = New System.Windows.Forms.Panel()
        Me.panBottomLeft = New System.Windows.Forms.Panel()
        Me.panTopRight = New System.Windows.Forms.Panel()
        Me.panTopCenter = New System.Windows.Forms.Panel()
        Me.panTopLeft = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picImgOverlayFile = New System.Windows.Forms.PictureBox()
        Me.picRefreshPreview = New System.Windows.Forms.PictureBox()
        Me.picFullScreen = New System.Windows.Forms.PictureBox()
        Me.trackOpacity = New System.Windows.Forms.TrackBar()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.panOptionsCM = New System.Windows.Forms.Panel()
        Me.panLocBack = New System.Windows.Forms.Panel()
        Me.panSelBR = New System.Windows.Forms.Panel()
        Me.picSelBR = New System.Windows.Forms.PictureBox()
        Me.panSelTL = New System.Windows.Forms.Panel()
        Me.picSelTL = New System.Windows.Forms.PictureBox()
        Me.panSelMC = New System.Windows.Forms.Panel()
        Me.picSelMC = New System.Windows.Forms.PictureBox()
        Me.panSelMR = New System.Windows.Forms.Panel()
        Me.picSelMR = New System.Windows.Forms.PictureBox()
        Me.panSelTC = New System.Windows.Forms.Panel()
        Me.picSelTC = New System.Windows.Forms.PictureBox()
        Me.panSelBC = New System.Windows.Forms.Panel()
        Me.picSelBC = New System.Windows.Forms.PictureBox()
        Me.panSelML = New System.Windows.Forms.Panel()
        Me.picSelML = New System.Windows.Forms.PictureBox()
        Me.panSelBL = New System.Windows.Forms.Panel()
        Me.picSelBL = New System.Windows.Forms.PictureBox()
        Me.panSelTR = New System.Windows.Forms.Panel()
        Me.picSelTR = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panCTOptions = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txCustomText = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyrightNotice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyrightChar = New System.Windows.Forms.ToolStripMenuItem()
        Me.grCTSize = New System.Windows.Forms.GroupBox()
        Me.panCTSize = New System.Windows.Forms.Panel()
        Me.optCTMedium = New System.Windows.Forms.RadioButton()
        Me.optCTSmall = New System.Windows.Forms.RadioButton()
        Me.optCTMax = New System.Windows.Forms.RadioButton()
        Me.optCTLarge = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lbCTToolHelp = New System.Windows.Forms.Label()
        Me.lbCTGeneralInfo = New System.Windows.Forms.Label()
        Me.panCTGlowColor = New System.Windows.Forms.Panel()
        Me.lbCTGlowColor = New System.Windows.Forms.Label()
        Me.panCTGlow = New System.Windows.Forms.Panel()
        Me.lbCTGlow = New System.Windows.Forms.Label()
        Me.picCTGlow = New System.Windows.Forms.PictureBox()
        Me.panCTFontColor = New System.Windows.Forms.Panel()
        Me.lbCTFontColor = New System.Windows.Forms.Label()
        Me.panCTItalic = New System.Windows.Forms.Panel()
        Me.lbCTItalic = New System.Windows.Forms.Label()
        Me.picCTItalic = New System.Windows.Forms.PictureBox()
        Me.panCTBold = New System.Windows.Forms.Panel()
        Me.lbCTBold = New System.Windows.Forms.Label()
        Me.picCTBold = New System.Windows.Forms.PictureBox()
        Me.cmbCTFont = New System.Windows.Forms.ComboBox()
        Me.panImgOptions = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txOverlayPath = New System.Windows.Forms.TextBox()
        Me.grImgSize = New System.Windows.Forms.GroupBox()
        Me.panImgSize = New System.Windows.Forms.Panel()
        Me.optImgMedium = New System.Windows.Forms.RadioButton()
        Me.optImgLarge = New System.Windows.Forms.RadioButton()
        Me.optImgMax = New System.Windows.Forms.RadioButton()
        Me.optImgSmall = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lbImgToolHelp = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.panAuthorOptions = New System.Windows.Forms.Panel()
        Me.grATSize = New System.Windows.Forms.GroupBox()
        Me.panATSize = New System.Windows.Forms.Panel()
        Me.optATMedium = New System.Windows.Forms.RadioButton()
        Me.optATLarge = New System.Windows.Forms.RadioButton()
        Me.optATMax = New System.Windows.Forms.RadioButton()
        Me.optATSmall = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbATToolHelp = New System.Windows.Forms.Label()
        Me.lbATGeneralInfo = New System.Windows.Forms.Label()
        Me.panDrawAuthor = New System.Windows.Forms.Panel()
        Me.picDrawAuthor = New System.Windows.Forms.PictureBox()
        Me.lbDrawAuthor = New System.Windows.Forms.Label()
        Me.panDrawTitle = New System.Windows.Forms.Panel()
        Me.picDrawTitle = New System.Windows.Forms.PictureBox()
        Me.lbDrawTitle = New System.Windows.Forms.Label()
        Me.panATGlowColor = New System.Windows.Forms.Panel()
        Me.lbATGlowColor = New System.Windows.Forms.Label()
        Me.panATGlow = New System.Windows.Forms.Panel()
        Me.lbATGlow = New System.Windows.Forms.Label()
        Me.picATGlow = New System.Windows.Forms.PictureBox()
        Me.panAuthorFontColor = New System.Windows.Forms.Panel()
        Me.lbATFontColor = New System.Windows.Forms.Label()
        Me.panATItalic = New System.Windows.Forms.Panel()
        Me.lbAuthorItalic = New System.Windows.Forms.Label()
        Me.picATItalic = New System.Windows.Forms.PictureBox()
        Me.panATBold = New System.Windows.Forms.Panel()
        Me.lbAuthorBold = New System.Windows.Forms.Label()
        Me.picATBold = New System.Windows.Forms.PictureBox()
        Me.cmbAuthorFont = New System.Windows.Forms.ComboBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.tabAuthor = New System.Windows.Forms.Panel()
        Me.lbTabAuthor = New System.Windows.Forms.Label()
        Me.tabImage = New System.Windows.Forms.Panel()
        Me.lbTabImage = New System.Windows.Forms.Label()
        Me.tabCustomText = New System.Windows.Forms.Panel()
        Me.lbTabCustomText = New System.Windows.Forms.Label()
        Me.panStatBar = New System.Windows.Forms.Panel()
        Me.sbarExMsg = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.panComposite.SuspendLayout()
        Me.panMidCenter.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImgOverlayFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefreshPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.panOptionsCM.SuspendLayout()
        Me.panLocBack.SuspendLayout()
        Me.panSelBR.SuspendLayout()
        CType(Me.picSelBR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelTL.SuspendLayout()
        CType(Me.picSelTL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelMC.SuspendLayout()
        CType(Me.picSelMC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelMR.SuspendLayout()
        CType(Me.picSelMR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelTC.SuspendLayout()
        CType(Me.picSelTC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelBC.SuspendLayout()
        CType(Me.picSelBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelML.SuspendLayout()
        CType(Me.picSelML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelBL.SuspendLayout()
        CType(Me.picSelBL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelTR.SuspendLayout()
        CType(Me.picSelTR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.panCTOptions.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.grCTSize.SuspendLayout()
        Me.panCTSize.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.panCTGlowColor.SuspendLayout()
        Me.panCTGlow.SuspendLayout()
        CType(Me.picCTGlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCTFontColor.SuspendLayout()
        Me.panCTItalic.SuspendLayout()
        CType(Me.picCTItalic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCTBold.SuspendLayout()
        CType(Me.picCTBold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panImgOptions.SuspendLayout()
        Me.grImgSize.SuspendLayout()
        Me.panImgSize.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.panAuthorOptions.SuspendLayout()
        Me.grATSize.SuspendLayout()
        Me.panATSize.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panDrawAuthor.SuspendLayout()
        CType(Me.picDrawAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDrawTitle.SuspendLayout()
        CType(Me.picDrawTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panATGlowColor.SuspendLayout()
        Me.panATGlow.SuspendLayout()
        CType(Me.picATGlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAuthorFontColor.SuspendLayout()
        Me.panATItalic.SuspendLayout()
        CType(Me.picATItalic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panATBold.SuspendLayout()
        CType(Me.picATBold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAuthor.SuspendLayout()
        Me.tabImage.SuspendLayout()
        Me.tabCustomText.SuspendLayout()
        Me.panStatBar.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panComposite
        '
        Me.panComposite.BackColor = System.Drawing.Color.Transparent
        Me.panComposite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panComposite.Controls.Add(Me.panMidRight)
        Me.panComposite.Controls.Add(Me.panMidCenter)
        Me.panComposite.Controls.Add(Me.panMidLeft)
        Me.panComposite.Controls.Add(Me.panBottomCenter)
        Me.panComposite.Controls.Add(Me.panBottomRight)
        Me.panComposite.Controls.Add(Me.panBottomLeft)
        Me.panComposite.Controls.Add(Me.panTopRight)
        Me.panComposite.Controls.Add(Me.panTopCenter)
        Me.panComposite.Controls.Add(Me.panTopLeft)
        Me.panComposite.Location = New System.Drawing.Point(734, 45)
        Me.panComposite.Name = "panComposite"
        Me.panComposite.Size = New System.Drawing.Size(345, 505)
        Me.panComposite.TabIndex = 28
        '
        'panMidRight
        '
        Me.panMidRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMidRight.BackColor = System.Drawing.Color.Transparent
        Me.panMidRight.BackgroundImage = My.Resources.Resources.panRightCenter
        Me.panMidRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panMidRight.Location = New System.Drawing.Point(335, 10)
        Me.panMidRight.Name = "panMidRight"
        Me.panMidRight.Size = New System.Drawing.Size(10, 485)
        Me.panMidRight.TabIndex = 35
        '
        'panMidCenter
        '
        Me.panMidCenter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMidCenter.BackColor = System.Drawing.Color.Transparent
        Me.panMidCenter.BackgroundImage = My.Resources.Resources.panCenter
        Me.panMidCenter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panMidCenter.Controls.Add(Me.picPreview)
        Me.panMidCenter.Location = New System.Drawing.Point(10, 10)
        Me.panMidCenter.Name = "panMidCenter"
        Me.panMidCenter.Size = New System.Drawing.Size(325, 485)
        Me.panMidCenter.TabIndex = 34
        '
        'picPreview
        '
        Me.picPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPreview.BackColor = System.Drawing.Color.Transparent
        Me.picPreview.BackgroundImage = My.Resources.Resources.NoPreview
        Me.picPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPreview.Location = New System.Drawing.Point(0, 0)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(320, 480)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPreview.TabIndex = 0
        Me.picPreview.TabStop = False
        '
        'panMidLeft
        '
        Me.panMidLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panMidLeft.BackColor = System.Drawing.Color.Transparent
        Me.panMidLeft.BackgroundImage = My.Resources.Resources.panLeftCenter
        Me.panMidLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panMidLeft.Location = New System.Drawing.Point(0, 10)
        Me.panMidLeft.Name = "panMidLeft"
        Me.panMidLeft.Size = New System.Drawing.Size(10, 485)
        Me.panMidLeft.TabIndex = 33
        '
        'panBottomCenter
        '
        Me.panBottomCenter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panBottomCenter.BackColor = System.Drawing.Color.Transparent
        Me.panBottomCenter.BackgroundImage = My.Resources.Resources.panBottomCenter
        Me.panBottomCenter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panBottomCenter.Location = New System.Drawing.Point(10, 495)
        Me.panBottomCenter.Name = "panBottomCenter"
        Me.panBottomCenter.Size = New System.Drawing.Size(325, 10)
        Me.panBottomCenter.TabIndex = 32
        '
        'panBottomRight
        '
        Me.panBottomRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panBottomRight.BackColor = System.Drawing.Color.Transparent
        Me.panBottomRight.BackgroundImage = My.Resources.Resources.panBottomRight
        Me.panBottomRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panBottomRight.Location = New System.Drawing.Point(335, 495)
        Me.panBottomRight.Name = "panBottomRight"
        Me.panBottomRight.Size = New System.Drawing.Size(10, 10)
        Me.panBottomRight.TabIndex = 31
        '
        'panBottomLeft
        '
        Me.panBottomLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panBottomLeft.BackColor = System.Drawing.Color.Transparent
        Me.panBottomLeft.BackgroundImage = My.Resources.Resources.panBottomLeft
        Me.panBottomLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panBottomLeft.Location = New System.Drawing.Point(0, 495)
        Me.panBottomLeft.Name = "panBottomLeft"
        Me.panBottomLeft.Size = New System.Drawing.Size(10, 10)
        Me.panBottomLeft.TabIndex = 30
        '
        'panTopRight
        '
        Me.panTopRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTopRight.BackColor = System.Drawing.Color.Transparent
        Me.panTopRight.BackgroundImage = My.Resources.Resources.panTopRight
        Me.panTopRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panTopRight.Location = New System.Drawing.Point(335, 0)
        Me.panTopRight.Name = "panTopRight"
        Me.panTopRight.Size = New System.Drawing.Size(10, 10)
        Me.panTopRight.TabIndex = 29
        '
        'panTopCenter
        '
        Me.panTopCenter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTopCenter.BackColor = System.Drawing.Color.Transparent
        Me.panTopCenter.BackgroundImage = My.Resources.Resources.panTopCenter
        Me.panTopCenter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTopCenter.Location = New System.Drawing.Point(10, 0)
        Me.panTopCenter.Name = "panTopCenter"
        Me.panTopCenter.Size = New System.Drawing.Size(325, 10)
        Me.panTopCenter.TabIndex = 28
        '
        'panTopLeft
        '
        Me.panTopLeft.BackColor = System.Drawing.Color.Transparent
        Me.panTopLeft.BackgroundImage = My.Resources.Resources.panTopLeft
        Me.panTopLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.panTopLeft.Name = "panTopLeft"
        Me.panTopLeft.Size = New System.Drawing.Size(10, 10)
        Me.panTopLeft.TabIndex = 27
        '
        'picImgOverlayFile
        '
        Me.picImgOverlayFile.Image = My.Resources.Resources.FolderWShadow
        Me.picImgOverlayFile.Location = New System.Drawing.Point(386, 19)
        Me.picImgOverlayFile.Name = "picImgOverlayFile"
        Me.picImgOverlayFile.Size = New System.Drawing.Size(60, 48)
        Me.picImgOverlayFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImgOverlayFile.TabIndex = 14
        Me.picImgOverlayFile.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picImgOverlayFile, "Select Watermark Image" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please browse to select the wate" & _
                "rmark source graphic file. Suported file formats are:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*.png; *.gif; *.jpg" & _
                "; *.jpeg; *.bmp; *.emf; *.wmf; *.ico; *.tif; *.tiff.")
        '
        'picRefreshPreview
        '
        Me.picRefreshPreview.Image = My.Resources.Resources.RefreshCircle40
        Me.picRefreshPreview.Location = New System.Drawing.Point(406, 71)
        Me.picRefreshPreview.Name = "picRefreshPreview"
        Me.picRefreshPreview.Size = New System.Drawing.Size(38, 34)
        Me.picRefreshPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRefreshPreview.TabIndex = 14
        Me.picRefreshPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRefreshPreview, "Refresh Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Refresh" & _
                " the preview image to reflect the text change.")
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Transparent
        Me.picFullScreen.Image = My.Resources.Resources.FullScreen
        Me.picFullScreen.Location = New System.Drawing.Point(658, 491)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(66, 56)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 102
        Me.picFullScreen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFullScreen, "Full Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S" & _
                "how the current picture in a 'Full Screen' mode.")
        '
        'trackOpacity
        '
        Me.trackOpacity.BackColor = System.Drawing.Color.White
        Me.trackOpacity.Location = New System.Drawing.Point(8, 14)
        Me.trackOpacity.Maximum = 100
        Me.trackOpacity.Minimum = 1
        Me.trackOpacity.Name = "trackOpacity"
        Me.trackOpacity.Size = New System.Drawing.Size(204, 45)
        Me.trackOpacity.TabIndex = 89
        Me.trackOpacity.TickFrequency = 10
        Me.trackOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackOpacity.Value = 100
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.panOptionsCM)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Controls.Add(Me.Panel10)
        Me.Panel4.Controls.Add(Me.Panel11)
        Me.Panel4.Controls.Add(Me.Panel12)
        Me.Panel4.Controls.Add(Me.Panel13)
        Me.Panel4.Location = New System.Drawing.Point(10, 70)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(718, 420)
        Me.Panel4.TabIndex = 97
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BackgroundImage = My.Resources.Resources.panRightCenter
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Location = New System.Drawing.Point(708, 10)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(10, 400)
        Me.Panel5.TabIndex = 35
        '
        'panOptionsCM
        '
        Me.panOptionsCM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panOptionsCM.BackColor = System.Drawing.Color.Transparent
        Me.panOptionsCM.BackgroundImage = My.Resources.Resources.panCenter
        Me.panOptionsCM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panOptionsCM.Controls.Add(Me.panLocBack)
        Me.panOptionsCM.Controls.Add(Me.GroupBox3)
        Me.panOptionsCM.Controls.Add(Me.panCTOptions)
        Me.panOptionsCM.Controls.Add(Me.panImgOptions)
        Me.panOptionsCM.Controls.Add(Me.panAuthorOptions)
        Me.panOptionsCM.Location = New System.Drawing.Point(10, 10)
        Me.panOptionsCM.Name = "panOptionsCM"
        Me.panOptionsCM.Size = New System.Drawing.Size(698, 400)
        Me.panOptionsCM.TabIndex = 34
        '
        'panLocBack
        '
        Me.panLocBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panLocBack.BackgroundImage = My.Resources.Resources.PhotoBack200x300
        Me.panLocBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panLocBack.Controls.Add(Me.panSelBR)
        Me.panLocBack.Controls.Add(Me.panSelTL)
        Me.panLocBack.Controls.Add(Me.panSelMC)
        Me.panLocBack.Controls.Add(Me.panSelMR)
        Me.panLocBack.Controls.Add(Me.panSelTC)
        Me.panLocBack.Controls.Add(Me.panSelBC)
        Me.panLocBack.Controls.Add(Me.panSelML)
        Me.panLocBack.Controls.Add(Me.panSelBL)
        Me.panLocBack.Controls.Add(Me.panSelTR)
        Me.panLocBack.Location = New System.Drawing.Point(479, 6)
        Me.panLocBack.Name = "panLocBack"
        Me.panLocBack.Size = New System.Drawing.Size(200, 300)
        Me.panLocBack.TabIndex = 93
        '
        'panSelBR
        '
        Me.panSelBR.Controls.Add(Me.picSelBR)
        Me.panSelBR.Location = New System.Drawing.Point(132, 200)
        Me.panSelBR.Name = "panSelBR"
        Me.panSelBR.Size = New System.Drawing.Size(54, 84)
        Me.panSelBR.TabIndex = 8
        '
        'picSelBR
        '
        Me.picSelBR.Location = New System.Drawing.Point(5, 56)
        Me.picSelBR.Name = "picSelBR"
        Me.picSelBR.Size = New System.Drawing.Size(45, 25)
        Me.picSelBR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelBR.TabIndex = 1
        Me.picSelBR.TabStop = False
        '
        'panSelTL
        '
        Me.panSelTL.Controls.Add(Me.picSelTL)
        Me.panSelTL.Location = New System.Drawing.Point(8, 12)
        Me.panSelTL.Name = "panSelTL"
        Me.panSelTL.Size = New System.Drawing.Size(54, 84)
        Me.panSelTL.TabIndex = 0
        '
        'picSelTL
        '
        Me.picSelTL.Location = New System.Drawing.Point(5, 3)
        Me.picSelTL.Name = "picSelTL"
        Me.picSelTL.Size = New System.Drawing.Size(45, 25)
        Me.picSelTL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelTL.TabIndex = 0
        Me.picSelTL.TabStop = False
        '
        'panSelMC
        '
        Me.panSelMC.Controls.Add(Me.picSelMC)
        Me.panSelMC.Location = New System.Drawing.Point(70, 106)
        Me.panSelMC.Name = "panSelMC"
        Me.panSelMC.Size = New System.Drawing.Size(54, 84)
        Me.panSelMC.TabIndex = 4
        '
        'picSelMC
        '
        Me.picSelMC.Location = New System.Drawing.Point(5, 30)
        Me.picSelMC.Name = "picSelMC"
        Me.picSelMC.Size = New System.Drawing.Size(45, 25)
        Me.picSelMC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelMC.TabIndex = 1
        Me.picSelMC.TabStop = False
        '
        'panSelMR
        '
        Me.panSelMR.Controls.Add(Me.picSelMR)
        Me.panSelMR.Location = New System.Drawing.Point(132, 106)
        Me.panSelMR.Name = "panSelMR"
        Me.panSelMR.Size = New System.Drawing.Size(54, 84)
        Me.panSelMR.TabIndex = 7
        '
        'picSelMR
        '
        Me.picSelMR.Location = New System.Drawing.Point(5, 30)
        Me.picSelMR.Name = "picSelMR"
        Me.picSelMR.Size = New System.Drawing.Size(45, 25)
        Me.picSelMR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelMR.TabIndex = 1
        Me.picSelMR.TabStop = False
        '
        'panSelTC
        '
        Me.panSelTC.Controls.Add(Me.picSelTC)
        Me.panSelTC.Location = New System.Drawing.Point(70, 12)
        Me.panSelTC.Name = "panSelTC"
        Me.panSelTC.Size = New System.Drawing.Size(54, 84)
        Me.panSelTC.TabIndex = 3
        '
        'picSelTC
        '
        Me.picSelTC.Location = New System.Drawing.Point(5, 3)
        Me.picSelTC.Name = "picSelTC"
        Me.picSelTC.Size = New System.Drawing.Size(45, 25)
        Me.picSelTC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelTC.TabIndex = 1
        Me.picSelTC.TabStop = False
        '
        'panSelBC
        '
        Me.panSelBC.Controls.Add(Me.picSelBC)
        Me.panSelBC.Location = New System.Drawing.Point(70, 200)
        Me.panSelBC.Name = "panSelBC"
        Me.panSelBC.Size = New System.Drawing.Size(54, 84)
        Me.panSelBC.TabIndex = 5
        '
        'picSelBC
        '
        Me.picSelBC.Location = New System.Drawing.Point(5, 56)
        Me.picSelBC.Name = "picSelBC"
        Me.picSelBC.Size = New System.Drawing.Size(45, 25)
        Me.picSelBC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelBC.TabIndex = 1
        Me.picSelBC.TabStop = False
        '
        'panSelML
        '
        Me.panSelML.Controls.Add(Me.picSelML)
        Me.panSelML.Location = New System.Drawing.Point(8, 106)
        Me.panSelML.Name = "panSelML"
        Me.panSelML.Size = New System.Drawing.Size(54, 84)
        Me.panSelML.TabIndex = 1
        '
        'picSelML
        '
        Me.picSelML.Location = New System.Drawing.Point(5, 30)
        Me.picSelML.Name = "picSelML"
        Me.picSelML.Size = New System.Drawing.Size(45, 25)
        Me.picSelML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelML.TabIndex = 1
        Me.picSelML.TabStop = False
        '
        'panSelBL
        '
        Me.panSelBL.Controls.Add(Me.picSelBL)
        Me.panSelBL.Location = New System.Drawing.Point(8, 200)
        Me.panSelBL.Name = "panSelBL"
        Me.panSelBL.Size = New System.Drawing.Size(54, 84)
        Me.panSelBL.TabIndex = 2
        '
        'picSelBL
        '
        Me.picSelBL.Location = New System.Drawing.Point(5, 55)
        Me.picSelBL.Name = "picSelBL"
        Me.picSelBL.Size = New System.Drawing.Size(45, 25)
        Me.picSelBL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelBL.TabIndex = 1
        Me.picSelBL.TabStop = False
        '
        'panSelTR
        '
        Me.panSelTR.Controls.Add(Me.picSelTR)
        Me.panSelTR.Location = New System.Drawing.Point(132, 12)
        Me.panSelTR.Name = "panSelTR"
        Me.panSelTR.Size = New System.Drawing.Size(54, 84)
        Me.panSelTR.TabIndex = 6
        '
        'picSelTR
        '
        Me.picSelTR.Location = New System.Drawing.Point(5, 3)
        Me.picSelTR.Name = "picSelTR"
        Me.picSelTR.Size = New System.Drawing.Size(45, 25)
        Me.picSelTR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelTR.TabIndex = 1
        Me.picSelTR.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.trackOpacity)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Teal
        Me.GroupBox3.Location = New System.Drawing.Point(474, 323)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(218, 66)
        Me.GroupBox3.TabIndex = 88
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "OPACITY"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Valid values are from 1 to 100 (%)"
        '
        'panCTOptions
        '
        Me.panCTOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panCTOptions.Controls.Add(Me.picRefreshPreview)
        Me.panCTOptions.Controls.Add(Me.Label10)
        Me.panCTOptions.Controls.Add(Me.txCustomText)
        Me.panCTOptions.Controls.Add(Me.grCTSize)
        Me.panCTOptions.Controls.Add(Me.GroupBox5)
        Me.panCTOptions.Controls.Add(Me.panCTGlowColor)
        Me.panCTOptions.Controls.Add(Me.panCTGlow)
        Me.panCTOptions.Controls.Add(Me.panCTFontColor)
        Me.panCTOptions.Controls.Add(Me.panCTItalic)
        Me.panCTOptions.Controls.Add(Me.panCTBold)
        Me.panCTOptions.Controls.Add(Me.cmbCTFont)
        Me.panCTOptions.Location = New System.Drawing.Point(6, 6)
        Me.panCTOptions.Name = "panCTOptions"
        Me.panCTOptions.Size = New System.Drawing.Size(453, 386)
        Me.panCTOptions.TabIndex = 95
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(0, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(236, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Please enter your custom text in a box below"
        '
        'txCustomText
        '
        Me.txCustomText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCustomText.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txCustomText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCustomText.Location = New System.Drawing.Point(3, 17)
        Me.txCustomText.Multiline = True
        Me.txCustomText.Name = "txCustomText"
        Me.txCustomText.Size = New System.Drawing.Size(445, 61)
        Me.txCustomText.TabIndex = 12
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyrightNotice, Me.mnuCopyrightChar})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 48)
        '
        'mnuCopyrightNotice
        '
        Me.mnuCopyrightNotice.Name = "mnuCopyrightNotice"
        Me.mnuCopyrightNotice.Size = New System.Drawing.Size(170, 22)
        Me.mnuCopyrightNotice.Text = "Copyright Notice"
        '
        'mnuCopyrightChar
        '
        Me.mnuCopyrightChar.Name = "mnuCopyrightChar"
        Me.mnuCopyrightChar.Size = New System.Drawing.Size(170, 22)
        Me.mnuCopyrightChar.Text = "Copyright Symbol"
        '
        'grCTSize
        '
        Me.grCTSize.Controls.Add(Me.panCTSize)
        Me.grCTSize.Location = New System.Drawing.Point(3, 138)
        Me.grCTSize.Name = "grCTSize"
        Me.grCTSize.Size = New System.Drawing.Size(441, 45)
        Me.grCTSize.TabIndex = 11
        Me.grCTSize.TabStop = False
        Me.grCTSize.Text = "Overlay Size"
        '
        'panCTSize
        '
        Me.panCTSize.BackColor = System.Drawing.Color.Transparent
        Me.panCTSize.Controls.Add(Me.optCTMedium)
        Me.panCTSize.Controls.Add(Me.optCTSmall)
        Me.panCTSize.Controls.Add(Me.optCTMax)
        Me.panCTSize.Controls.Add(Me.optCTLarge)
        Me.panCTSize.Location = New System.Drawing.Point(3, 14)
        Me.panCTSize.Name = "panCTSize"
        Me.panCTSize.Size = New System.Drawing.Size(435, 24)
        Me.panCTSize.TabIndex = 103
        '
        'optCTMedium
        '
        Me.optCTMedium.Location = New System.Drawing.Point(239, 4)
        Me.optCTMedium.Name = "optCTMedium"
        Me.optCTMedium.Size = New System.Drawing.Size(72, 17)
        Me.optCTMedium.TabIndex = 3
        Me.optCTMedium.TabStop = True
        Me.optCTMedium.Text = "MEDIUM"
        Me.optCTMedium.UseVisualStyleBackColor = True
        '
        'optCTSmall
        '
        Me.optCTSmall.Location = New System.Drawing.Point(354, 4)
        Me.optCTSmall.Name = "optCTSmall"
        Me.optCTSmall.Size = New System.Drawing.Size(72, 17)
        Me.optCTSmall.TabIndex = 2
        Me.optCTSmall.TabStop = True
        Me.optCTSmall.Text = "SMALL"
        Me.optCTSmall.UseVisualStyleBackColor = True
        '
        'optCTMax
        '
        Me.optCTMax.Location = New System.Drawing.Point(9, 4)
        Me.optCTMax.Name = "optCTMax"
        Me.optCTMax.Size = New System.Drawing.Size(72, 17)
        Me.optCTMax.TabIndex = 0
        Me.optCTMax.TabStop = True
        Me.optCTMax.Text = "MAX"
        Me.optCTMax.UseVisualStyleBackColor = True
        '
        'optCTLarge
        '
        Me.optCTLarge.Location = New System.Drawing.Point(124, 4)
        Me.optCTLarge.Name = "optCTLarge"
        Me.optCTLarge.Size = New System.Drawing.Size(72, 17)
        Me.optCTLarge.TabIndex = 1
        Me.optCTLarge.TabStop = True
        Me.optCTLarge.Text = "LARGE"
        Me.optCTLarge.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lbCTToolHelp)
        Me.GroupBox5.Controls.Add(Me.lbCTGeneralInfo)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 185)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(437, 196)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "CUSTOM TEXT OVERLAY (WATERMARK) HELP"
        '
        'lbCTToolHelp
        '
        Me.lbCTToolHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbCTToolHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTToolHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lbCTToolHelp.Location = New System.Drawing.Point(7, 65)
        Me.lbCTToolHelp.Name = "lbCTToolHelp"
        Me.lbCTToolHelp.Size = New System.Drawing.Size(425, 125)
        Me.lbCTToolHelp.TabIndex = 3
        '
        'lbCTGeneralInfo
        '
        Me.lbCTGeneralInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbCTGeneralInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTGeneralInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbCTGeneralInfo.Location = New System.Drawing.Point(8, 16)
        Me.lbCTGeneralInfo.Name = "lbCTGeneralInfo"
        Me.lbCTGeneralInfo.Size = New System.Drawing.Size(423, 49)
        Me.lbCTGeneralInfo.TabIndex = 2
        Me.lbCTGeneralInfo.Text = resources.GetString("lbCTGeneralInfo.Text")
        '
        'panCTGlowColor
        '
        Me.panCTGlowColor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panCTGlowColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panCTGlowColor.Controls.Add(Me.lbCTGlowColor)
        Me.panCTGlowColor.Location = New System.Drawing.Point(301, 112)
        Me.panCTGlowColor.Name = "panCTGlowColor"
        Me.panCTGlowColor.Size = New System.Drawing.Size(143, 25)
        Me.panCTGlowColor.TabIndex = 7
        '
        'lbCTGlowColor
        '
        Me.lbCTGlowColor.BackColor = System.Drawing.Color.Transparent
        Me.lbCTGlowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbCTGlowColor.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTGlowColor.ForeColor = System.Drawing.Color.Black
        Me.lbCTGlowColor.Location = New System.Drawing.Point(0, 0)
        Me.lbCTGlowColor.Name = "lbCTGlowColor"
        Me.lbCTGlowColor.Size = New System.Drawing.Size(141, 23)
        Me.lbCTGlowColor.TabIndex = 7
        Me.lbCTGlowColor.Text = "GLOW EFFECT COLOR"
        Me.lbCTGlowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panCTGlow
        '
        Me.panCTGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCTGlow.Controls.Add(Me.lbCTGlow)
        Me.panCTGlow.Controls.Add(Me.picCTGlow)
        Me.panCTGlow.Location = New System.Drawing.Point(143, 111)
        Me.panCTGlow.Name = "panCTGlow"
        Me.panCTGlow.Size = New System.Drawing.Size(149, 26)
        Me.panCTGlow.TabIndex = 6
        '
        'lbCTGlow
        '
        Me.lbCTGlow.BackColor = System.Drawing.Color.Transparent
        Me.lbCTGlow.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTGlow.Location = New System.Drawing.Point(29, 7)
        Me.lbCTGlow.Name = "lbCTGlow"
        Me.lbCTGlow.Size = New System.Drawing.Size(108, 13)
        Me.lbCTGlow.TabIndex = 6
        Me.lbCTGlow.Text = "Create Glow Effect"
        '
        'picCTGlow
        '
        Me.picCTGlow.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picCTGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picCTGlow.Location = New System.Drawing.Point(3, 3)
        Me.picCTGlow.Name = "picCTGlow"
        Me.picCTGlow.Size = New System.Drawing.Size(20, 20)
        Me.picCTGlow.TabIndex = 0
        Me.picCTGlow.TabStop = False
        '
        'panCTFontColor
        '
        Me.panCTFontColor.BackColor = System.Drawing.Color.Black
        Me.panCTFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panCTFontColor.Controls.Add(Me.lbCTFontColor)
        Me.panCTFontColor.Location = New System.Drawing.Point(7, 112)
        Me.panCTFontColor.Name = "panCTFontColor"
        Me.panCTFontColor.Size = New System.Drawing.Size(121, 25)
        Me.panCTFontColor.TabIndex = 4
        '
        'lbCTFontColor
        '
        Me.lbCTFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbCTFontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbCTFontColor.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTFontColor.ForeColor = System.Drawing.Color.White
        Me.lbCTFontColor.Location = New System.Drawing.Point(0, 0)
        Me.lbCTFontColor.Name = "lbCTFontColor"
        Me.lbCTFontColor.Size = New System.Drawing.Size(119, 23)
        Me.lbCTFontColor.TabIndex = 7
        Me.lbCTFontColor.Text = "FONT COLOR"
        Me.lbCTFontColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panCTItalic
        '
        Me.panCTItalic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCTItalic.Controls.Add(Me.lbCTItalic)
        Me.panCTItalic.Controls.Add(Me.picCTItalic)
        Me.panCTItalic.Location = New System.Drawing.Point(248, 80)
        Me.panCTItalic.Name = "panCTItalic"
        Me.panCTItalic.Size = New System.Drawing.Size(93, 26)
        Me.panCTItalic.TabIndex = 3
        '
        'lbCTItalic
        '
        Me.lbCTItalic.BackColor = System.Drawing.Color.Transparent
        Me.lbCTItalic.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTItalic.Location = New System.Drawing.Point(29, 7)
        Me.lbCTItalic.Name = "lbCTItalic"
        Me.lbCTItalic.Size = New System.Drawing.Size(48, 13)
        Me.lbCTItalic.TabIndex = 6
        Me.lbCTItalic.Text = "ITALIC"
        Me.lbCTItalic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCTItalic
        '
        Me.picCTItalic.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picCTItalic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picCTItalic.Location = New System.Drawing.Point(3, 3)
        Me.picCTItalic.Name = "picCTItalic"
        Me.picCTItalic.Size = New System.Drawing.Size(20, 20)
        Me.picCTItalic.TabIndex = 0
        Me.picCTItalic.TabStop = False
        '
        'panCTBold
        '
        Me.panCTBold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCTBold.Controls.Add(Me.lbCTBold)
        Me.panCTBold.Controls.Add(Me.picCTBold)
        Me.panCTBold.Location = New System.Drawing.Point(143, 80)
        Me.panCTBold.Name = "panCTBold"
        Me.panCTBold.Size = New System.Drawing.Size(89, 26)
        Me.panCTBold.TabIndex = 2
        '
        'lbCTBold
        '
        Me.lbCTBold.BackColor = System.Drawing.Color.Transparent
        Me.lbCTBold.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCTBold.Location = New System.Drawing.Point(29, 7)
        Me.lbCTBold.Name = "lbCTBold"
        Me.lbCTBold.Size = New System.Drawing.Size(40, 13)
        Me.lbCTBold.TabIndex = 6
        Me.lbCTBold.Text = "BOLD"
        Me.lbCTBold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCTBold
        '
        Me.picCTBold.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picCTBold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picCTBold.Location = New System.Drawing.Point(3, 3)
        Me.picCTBold.Name = "picCTBold"
        Me.picCTBold.Size = New System.Drawing.Size(20, 20)
        Me.picCTBold.TabIndex = 0
        Me.picCTBold.TabStop = False
        '
        'cmbCTFont
        '
        Me.cmbCTFont.DropDownHeight = 300
        Me.cmbCTFont.FormattingEnabled = True
        Me.cmbCTFont.IntegralHeight = False
        Me.cmbCTFont.Location = New System.Drawing.Point(7, 83)
        Me.cmbCTFont.Name = "cmbCTFont"
        Me.cmbCTFont.Size = New System.Drawing.Size(121, 21)
        Me.cmbCTFont.TabIndex = 0
        '
        'panImgOptions
        '
        Me.panImgOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panImgOptions.Controls.Add(Me.picImgOverlayFile)
        Me.panImgOptions.Controls.Add(Me.Label11)
        Me.panImgOptions.Controls.Add(Me.txOverlayPath)
        Me.panImgOptions.Controls.Add(Me.grImgSize)
        Me.panImgOptions.Controls.Add(Me.GroupBox7)
        Me.panImgOptions.Location = New System.Drawing.Point(6, 6)
        Me.panImgOptions.Name = "panImgOptions"
        Me.panImgOptions.Size = New System.Drawing.Size(453, 386)
        Me.panImgOptions.TabIndex = 96
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(4, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(355, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "[ Please Select Source And Sub-Folder Option For Your Search ]"
        '
        'txOverlayPath
        '
        Me.txOverlayPath.BackColor = System.Drawing.Color.White
        Me.txOverlayPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txOverlayPath.ForeColor = System.Drawing.Color.Navy
        Me.txOverlayPath.Location = New System.Drawing.Point(7, 30)
        Me.txOverlayPath.Name = "txOverlayPath"
        Me.txOverlayPath.ReadOnly = True
        Me.txOverlayPath.Size = New System.Drawing.Size(374, 22)
        Me.txOverlayPath.TabIndex = 12
        '
        'grImgSize
        '
        Me.grImgSize.Controls.Add(Me.panImgSize)
        Me.grImgSize.Location = New System.Drawing.Point(3, 66)
        Me.grImgSize.Name = "grImgSize"
        Me.grImgSize.Size = New System.Drawing.Size(445, 45)
        Me.grImgSize.TabIndex = 11
        Me.grImgSize.TabStop = False
        Me.grImgSize.Text = "Overlay Size"
        '
        'panImgSize
        '
        Me.panImgSize.Controls.Add(Me.optImgMedium)
        Me.panImgSize.Controls.Add(Me.optImgLarge)
        Me.panImgSize.Controls.Add(Me.optImgMax)
        Me.panImgSize.Controls.Add(Me.optImgSmall)
        Me.panImgSize.Location = New System.Drawing.Point(3, 14)
        Me.panImgSize.Name = "panImgSize"
        Me.panImgSize.Size = New System.Drawing.Size(439, 24)
        Me.panImgSize.TabIndex = 0
        '
        'optImgMedium
        '
        Me.optImgMedium.Location = New System.Drawing.Point(240, 4)
        Me.optImgMedium.Name = "optImgMedium"
        Me.optImgMedium.Size = New System.Drawing.Size(72, 17)
        Me.optImgMedium.TabIndex = 7
        Me.optImgMedium.TabStop = True
        Me.optImgMedium.Text = "MEDIUM"
        Me.optImgMedium.UseVisualStyleBackColor = True
        '
        'optImgLarge
        '
        Me.optImgLarge.Location = New System.Drawing.Point(127, 4)
        Me.optImgLarge.Name = "optImgLarge"
        Me.optImgLarge.Size = New System.Drawing.Size(72, 17)
        Me.optImgLarge.TabIndex = 5
        Me.optImgLarge.TabStop = True
        Me.optImgLarge.Text = "LARGE"
        Me.optImgLarge.UseVisualStyleBackColor = True
        '
        'optImgMax
        '
        Me.optImgMax.Location = New System.Drawing.Point(14, 4)
        Me.optImgMax.Name = "optImgMax"
        Me.optImgMax.Size = New System.Drawing.Size(72, 17)
        Me.optImgMax.TabIndex = 4
        Me.optImgMax.TabStop = True
        Me.optImgMax.Text = "MAX"
        Me.optImgMax.UseVisualStyleBackColor = True
        '
        'optImgSmall
        '
        Me.optImgSmall.Location = New System.Drawing.Point(353, 4)
        Me.optImgSmall.Name = "optImgSmall"
        Me.optImgSmall.Size = New System.Drawing.Size(72, 17)
        Me.optImgSmall.TabIndex = 6
        Me.optImgSmall.TabStop = True
        Me.optImgSmall.Text = "SMALL"
        Me.optImgSmall.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lbImgToolHelp)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 117)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(445, 261)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "CUSTOM IMAGE OVERLAY (WATERMARK) HELP"
        '
        'lbImgToolHelp
        '
        Me.lbImgToolHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbImgToolHelp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbImgToolHelp.ForeColor = System.Drawing.Color.Teal
        Me.lbImgToolHelp.Location = New System.Drawing.Point(6, 113)
        Me.lbImgToolHelp.Name = "lbImgToolHelp"
        Me.lbImgToolHelp.Size = New System.Drawing.Size(433, 142)
        Me.lbImgToolHelp.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(6, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(433, 95)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'panAuthorOptions
        '
        Me.panAuthorOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAuthorOptions.Controls.Add(Me.grATSize)
        Me.panAuthorOptions.Controls.Add(Me.GroupBox1)
        Me.panAuthorOptions.Controls.Add(Me.panDrawAuthor)
        Me.panAuthorOptions.Controls.Add(Me.panDrawTitle)
        Me.panAuthorOptions.Controls.Add(Me.panATGlowColor)
        Me.panAuthorOptions.Controls.Add(Me.panATGlow)
        Me.panAuthorOptions.Controls.Add(Me.panAuthorFontColor)
        Me.panAuthorOptions.Controls.Add(Me.panATItalic)
        Me.panAuthorOptions.Controls.Add(Me.panATBold)
        Me.panAuthorOptions.Controls.Add(Me.cmbAuthorFont)
        Me.panAuthorOptions.Location = New System.Drawing.Point(6, 6)
        Me.panAuthorOptions.Name = "panAuthorOptions"
        Me.panAuthorOptions.Size = New System.Drawing.Size(453, 386)
        Me.panAuthorOptions.TabIndex = 94
        '
        'grATSize
        '
        Me.grATSize.Controls.Add(Me.panATSize)
        Me.grATSize.Location = New System.Drawing.Point(7, 108)
        Me.grATSize.Name = "grATSize"
        Me.grATSize.Size = New System.Drawing.Size(429, 45)
        Me.grATSize.TabIndex = 11
        Me.grATSize.TabStop = False
        Me.grATSize.Text = "Overlay Size"
        '
        'panATSize
        '
        Me.panATSize.Controls.Add(Me.optATMedium)
        Me.panATSize.Controls.Add(Me.optATLarge)
        Me.panATSize.Controls.Add(Me.optATMax)
        Me.panATSize.Controls.Add(Me.optATSmall)
        Me.panATSize.Location = New System.Drawing.Point(3, 14)
        Me.panATSize.Name = "panATSize"
        Me.panATSize.Size = New System.Drawing.Size(423, 24)
        Me.panATSize.TabIndex = 0
        '
        'optATMedium
        '
        Me.optATMedium.Location = New System.Drawing.Point(232, 4)
        Me.optATMedium.Name = "optATMedium"
        Me.optATMedium.Size = New System.Drawing.Size(72, 17)
        Me.optATMedium.TabIndex = 3
        Me.optATMedium.TabStop = True
        Me.optATMedium.Text = "MEDIUM"
        Me.optATMedium.UseVisualStyleBackColor = True
        '
        'optATLarge
        '
        Me.optATLarge.Location = New System.Drawing.Point(119, 4)
        Me.optATLarge.Name = "optATLarge"
        Me.optATLarge.Size = New System.Drawing.Size(72, 17)
        Me.optATLarge.TabIndex = 1
        Me.optATLarge.TabStop = True
        Me.optATLarge.Text = "LARGE"
        Me.optATLarge.UseVisualStyleBackColor = True
        '
        'optATMax
        '
        Me.optATMax.Location = New System.Drawing.Point(6, 4)
        Me.optATMax.Name = "optATMax"
        Me.optATMax.Size = New System.Drawing.Size(72, 17)
        Me.optATMax.TabIndex = 0
        Me.optATMax.TabStop = True
        Me.optATMax.Text = "MAX"
        Me.optATMax.UseVisualStyleBackColor = True
        '
        'optATSmall
        '
        Me.optATSmall.Location = New System.Drawing.Point(345, 4)
        Me.optATSmall.Name = "optATSmall"
        Me.optATSmall.Size = New System.Drawing.Size(72, 17)
        Me.optATSmall.TabIndex = 2
        Me.optATSmall.TabStop = True
        Me.optATSmall.Text = "SMALL"
        Me.optATSmall.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbATToolHelp)
        Me.GroupBox1.Controls.Add(Me.lbATGeneralInfo)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(429, 211)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "AUTHOR / TITLE OVERLAY (WATERMARK) HELP"
        '
        'lbATToolHelp
        '
        Me.lbATToolHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbATToolHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lbATToolHelp.Location = New System.Drawing.Point(6, 72)
        Me.lbATToolHelp.Name = "lbATToolHelp"
        Me.lbATToolHelp.Size = New System.Drawing.Size(417, 129)
        Me.lbATToolHelp.TabIndex = 1
        '
        'lbATGeneralInfo
        '
        Me.lbATGeneralInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbATGeneralInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbATGeneralInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbATGeneralInfo.Location = New System.Drawing.Point(6, 16)
        Me.lbATGeneralInfo.Name = "lbATGeneralInfo"
        Me.lbATGeneralInfo.Size = New System.Drawing.Size(417, 51)
        Me.lbATGeneralInfo.TabIndex = 0
        Me.lbATGeneralInfo.Text = resources.GetString("lbATGeneralInfo.Text")
        '
        'panDrawAuthor
        '
        Me.panDrawAuthor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panDrawAuthor.Controls.Add(Me.picDrawAuthor)
        Me.panDrawAuthor.Controls.Add(Me.lbDrawAuthor)
        Me.panDrawAuthor.Location = New System.Drawing.Point(7, 10)
        Me.panDrawAuthor.Name = "panDrawAuthor"
        Me.panDrawAuthor.Size = New System.Drawing.Size(144, 26)
        Me.panDrawAuthor.TabIndex = 9
        '
        'picDrawAuthor
        '
        Me.picDrawAuthor.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picDrawAuthor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDrawAuthor.Location = New System.Drawing.Point(3, 3)
        Me.picDrawAuthor.Name = "picDrawAuthor"
        Me.picDrawAuthor.Size = New System.Drawing.Size(20, 20)
        Me.picDrawAuthor.TabIndex = 0
        Me.picDrawAuthor.TabStop = False
        '
        'lbDrawAuthor
        '
        Me.lbDrawAuthor.AutoSize = True
        Me.lbDrawAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbDrawAuthor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDrawAuthor.Location = New System.Drawing.Point(36, 7)
        Me.lbDrawAuthor.Name = "lbDrawAuthor"
        Me.lbDrawAuthor.Size = New System.Drawing.Size(73, 13)
        Me.lbDrawAuthor.TabIndex = 6
        Me.lbDrawAuthor.Text = "Draw Author"
        Me.lbDrawAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panDrawTitle
        '
        Me.panDrawTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panDrawTitle.Controls.Add(Me.picDrawTitle)
        Me.panDrawTitle.Controls.Add(Me.lbDrawTitle)
        Me.panDrawTitle.Location = New System.Drawing.Point(185, 10)
        Me.panDrawTitle.Name = "panDrawTitle"
        Me.panDrawTitle.Size = New System.Drawing.Size(178, 26)
        Me.panDrawTitle.TabIndex = 8
        '
        'picDrawTitle
        '
        Me.picDrawTitle.BackgroundImage = My.Resources.Resources.ChkBoxChecked
        Me.picDrawTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDrawTitle.Location = New System.Drawing.Point(3, 3)
        Me.picDrawTitle.Name = "picDrawTitle"
        Me.picDrawTitle.Size = New System.Drawing.Size(20, 20)
        Me.picDrawTitle.TabIndex = 0
        Me.picDrawTitle.TabStop = False
        '
        'lbDrawTitle
        '
        Me.lbDrawTitle.AutoSize = True
        Me.lbDrawTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbDrawTitle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDrawTitle.Location = New System.Drawing.Point(41, 7)
        Me.lbDrawTitle.Name = "lbDrawTitle"
        Me.lbDrawTitle.Size = New System.Drawing.Size(96, 13)
        Me.lbDrawTitle.TabIndex = 6
        Me.lbDrawTitle.Text = "Draw Picture Title"
        Me.lbDrawTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panATGlowColor
        '
        Me.panATGlowColor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panATGlowColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panATGlowColor.Controls.Add(Me.lbATGlowColor)
        Me.panATGlowColor.Location = New System.Drawing.Point(293, 74)
        Me.panATGlowColor.Name = "panATGlowColor"
        Me.panATGlowColor.Size = New System.Drawing.Size(143, 25)
        Me.panATGlowColor.TabIndex = 7
        '
        'lbATGlowColor
        '
        Me.lbATGlowColor.BackColor = System.Drawing.Color.Transparent
        Me.lbATGlowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbATGlowColor.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbATGlowColor.ForeColor = System.Drawing.Color.Black
        Me.lbATGlowColor.Location = New System.Drawing.Point(0, 0)
        Me.lbATGlowColor.Name = "lbATGlowColor"
        Me.lbATGlowColor.Size = New System.Drawing.Size(141, 23)
        Me.lbATGlowColor.TabIndex = 7
        Me.lbATGlowColor.Text = "GLOW EFFECT COLOR"
        Me.lbATGlowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panATGlow
        '
        Me.panATGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panATGlow.Controls.Add(Me.lbATGlow)
        Me.panATGlow.Controls.Add(Me.picATGlow)
        Me.panATGlow.Location = New System.Drawing.Point(143, 74)
        Me.panATGlow.Name = "panATGlow"
        Me.panATGlow.Size = New System.Drawing.Size(138, 26)
        Me.panATGlow.TabIndex = 6
        '
        'lbATGlow
        '
        Me.lbATGlow.AutoSize = True
        Me.lbATGlow.BackColor = System.Drawing.Color.Transparent
        Me.lbATGlow.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbATGlow.Location = New System.Drawing.Point(29, 7)
        Me.lbATGlow.Name = "lbATGlow"
        Me.lbATGlow.Size = New System.Drawing.Size(102, 13)
        Me.lbATGlow.TabIndex = 6
        Me.lbATGlow.Text = "Create Glow Effect"
        '
        'picATGlow
        '
        Me.picATGlow.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picATGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picATGlow.Location = New System.Drawing.Point(3, 3)
        Me.picATGlow.Name = "picATGlow"
        Me.picATGlow.Size = New System.Drawing.Size(20, 20)
        Me.picATGlow.TabIndex = 0
        Me.picATGlow.TabStop = False
        '
        'panAuthorFontColor
        '
        Me.panAuthorFontColor.BackColor = System.Drawing.Color.Black
        Me.panAuthorFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAuthorFontColor.Controls.Add(Me.lbATFontColor)
        Me.panAuthorFontColor.Location = New System.Drawing.Point(7, 75)
        Me.panAuthorFontColor.Name = "panAuthorFontColor"
        Me.panAuthorFontColor.Size = New System.Drawing.Size(121, 25)
        Me.panAuthorFontColor.TabIndex = 4
        '
        'lbATFontColor
        '
        Me.lbATFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbATFontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbATFontColor.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbATFontColor.ForeColor = System.Drawing.Color.White
        Me.lbATFontColor.Location = New System.Drawing.Point(0, 0)
        Me.lbATFontColor.Name = "lbATFontColor"
        Me.lbATFontColor.Size = New System.Drawing.Size(119, 23)
        Me.lbATFontColor.TabIndex = 7
        Me.lbATFontColor.Text = "FONT COLOR"
        Me.lbATFontColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panATItalic
        '
        Me.panATItalic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panATItalic.Controls.Add(Me.lbAuthorItalic)
        Me.panATItalic.Controls.Add(Me.picATItalic)
        Me.panATItalic.Location = New System.Drawing.Point(309, 40)
        Me.panATItalic.Name = "panATItalic"
        Me.panATItalic.Size = New System.Drawing.Size(126, 26)
        Me.panATItalic.TabIndex = 3
        '
        'lbAuthorItalic
        '
        Me.lbAuthorItalic.AutoSize = True
        Me.lbAuthorItalic.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorItalic.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthorItalic.Location = New System.Drawing.Point(44, 7)
        Me.lbAuthorItalic.Name = "lbAuthorItalic"
        Me.lbAuthorItalic.Size = New System.Drawing.Size(38, 13)
        Me.lbAuthorItalic.TabIndex = 6
        Me.lbAuthorItalic.Text = "ITALIC"
        '
        'picATItalic
        '
        Me.picATItalic.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picATItalic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picATItalic.Location = New System.Drawing.Point(3, 3)
        Me.picATItalic.Name = "picATItalic"
        Me.picATItalic.Size = New System.Drawing.Size(20, 20)
        Me.picATItalic.TabIndex = 0
        Me.picATItalic.TabStop = False
        '
        'panATBold
        '
        Me.panATBold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panATBold.Controls.Add(Me.lbAuthorBold)
        Me.panATBold.Controls.Add(Me.picATBold)
        Me.panATBold.Location = New System.Drawing.Point(143, 40)
        Me.panATBold.Name = "panATBold"
        Me.panATBold.Size = New System.Drawing.Size(129, 26)
        Me.panATBold.TabIndex = 2
        '
        'lbAuthorBold
        '
        Me.lbAuthorBold.AutoSize = True
        Me.lbAuthorBold.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorBold.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthorBold.Location = New System.Drawing.Point(46, 7)
        Me.lbAuthorBold.Name = "lbAuthorBold"
        Me.lbAuthorBold.Size = New System.Drawing.Size(36, 13)
        Me.lbAuthorBold.TabIndex = 6
        Me.lbAuthorBold.Text = "BOLD"
        '
        'picATBold
        '
        Me.picATBold.BackgroundImage = My.Resources.Resources.ChkBoxUnChecked
        Me.picATBold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picATBold.Location = New System.Drawing.Point(3, 3)
        Me.picATBold.Name = "picATBold"
        Me.picATBold.Size = New System.Drawing.Size(20, 20)
        Me.picATBold.TabIndex = 0
        Me.picATBold.TabStop = False
        '
        'cmbAuthorFont
        '
        Me.cmbAuthorFont.DropDownHeight = 300
        Me.cmbAuthorFont.FormattingEnabled = True
        Me.cmbAuthorFont.IntegralHeight = False
        Me.cmbAuthorFont.Location = New System.Drawing.Point(7, 43)
        Me.cmbAuthorFont.Name = "cmbAuthorFont"
        Me.cmbAuthorFont.Size = New System.Drawing.Size(121, 21)
        Me.cmbAuthorFont.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = My.Resources.Resources.panLeftCenter
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Location = New System.Drawing.Point(0, 10)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(10, 400)
        Me.Panel7.TabIndex = 33
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.BackgroundImage = My.Resources.Resources.panBottomCenter
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Location = New System.Drawing.Point(10, 410)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(698, 10)
        Me.Panel8.TabIndex = 32
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.BackgroundImage = My.Resources.Resources.panBottomRight
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel9.Location = New System.Drawing.Point(708, 410)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(10, 10)
        Me.Panel9.TabIndex = 31
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.BackgroundImage = My.Resources.Resources.panBottomLeft
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel10.Location = New System.Drawing.Point(0, 410)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(10, 10)
        Me.Panel10.TabIndex = 30
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.BackgroundImage = My.Resources.Resources.panTopRight
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel11.Location = New System.Drawing.Point(708, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(10, 10)
        Me.Panel11.TabIndex = 29
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.BackgroundImage = My.Resources.Resources.panTopCenter
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.Location = New System.Drawing.Point(10, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(698, 10)
        Me.Panel12.TabIndex = 28
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BackgroundImage = My.Resources.Resources.panTopLeft
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(10, 10)
        Me.Panel13.TabIndex = 27
        '
        'tabAuthor
        '
        Me.tabAuthor.BackColor = System.Drawing.Color.Transparent
        Me.tabAuthor.BackgroundImage = CType(resources.GetObject("tabAuthor.BackgroundImage"), System.Drawing.Image)
        Me.tabAuthor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabAuthor.Controls.Add(Me.lbTabAuthor)
        Me.tabAuthor.Location = New System.Drawing.Point(151, 45)
        Me.tabAuthor.Name = "tabAuthor"
        Me.tabAuthor.Size = New System.Drawing.Size(135, 25)
        Me.tabAuthor.TabIndex = 94
        '
        'lbTabAuthor
        '
        Me.lbTabAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbTabAuthor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTabAuthor.Location = New System.Drawing.Point(0, 0)
        Me.lbTabAuthor.Name = "lbTabAuthor"
        Me.lbTabAuthor.Size = New System.Drawing.Size(135, 25)
        Me.lbTabAuthor.TabIndex = 1
        Me.lbTabAuthor.Text = "AUTHOR / TITLE"
        Me.lbTabAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabImage
        '
        Me.tabImage.BackColor = System.Drawing.Color.Transparent
        Me.tabImage.BackgroundImage = CType(resources.GetObject("tabImage.BackgroundImage"), System.Drawing.Image)
        Me.tabImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabImage.Controls.Add(Me.lbTabImage)
        Me.tabImage.Location = New System.Drawing.Point(15, 45)
        Me.tabImage.Name = "tabImage"
        Me.tabImage.Size = New System.Drawing.Size(135, 25)
        Me.tabImage.TabIndex = 96
        '
        'lbTabImage
        '
        Me.lbTabImage.BackColor = System.Drawing.Color.Transparent
        Me.lbTabImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTabImage.Location = New System.Drawing.Point(0, 0)
        Me.lbTabImage.Name = "lbTabImage"
        Me.lbTabImage.Size = New System.Drawing.Size(135, 25)
        Me.lbTabImage.TabIndex = 1
        Me.lbTabImage.Text = "IMAGE OVERLAY"
        Me.lbTabImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabCustomText
        '
        Me.tabCustomText.BackColor = System.Drawing.Color.Transparent
        Me.tabCustomText.BackgroundImage = CType(resources.GetObject("tabCustomText.BackgroundImage"), System.Drawing.Image)
        Me.tabCustomText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabCustomText.Controls.Add(Me.lbTabCustomText)
        Me.tabCustomText.Location = New System.Drawing.Point(287, 45)
        Me.tabCustomText.Name = "tabCustomText"
        Me.tabCustomText.Size = New System.Drawing.Size(135, 25)
        Me.tabCustomText.TabIndex = 95
        '
        'lbTabCustomText
        '
        Me.lbTabCustomText.BackColor = System.Drawing.Color.Transparent
        Me.lbTabCustomText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTabCustomText.Location = New System.Drawing.Point(0, 0)
        Me.lbTabCustomText.Name = "lbTabCustomText"
        Me.lbTabCustomText.Size = New System.Drawing.Size(135, 25)
        Me.lbTabCustomText.TabIndex = 1
        Me.lbTabCustomText.Text = "CUSTOM TEXT"
        Me.lbTabCustomText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panStatBar
        '
        Me.panStatBar.BackColor = System.Drawing.Color.Transparent
        Me.panStatBar.BackgroundImage = My.Resources.Resources.Glossy_Black
        Me.panStatBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panStatBar.Controls.Add(Me.sbarExMsg)
        Me.panStatBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panStatBar.Location = New System.Drawing.Point(0, 556)
        Me.panStatBar.Name = "panStatBar"
        Me.panStatBar.Size = New System.Drawing.Size(1099, 26)
        Me.panStatBar.TabIndex = 98
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BackColor = System.Drawing.Color.Transparent
        Me.sbarExMsg.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.sbarExMsg.Location = New System.Drawing.Point(6, 3)
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(1018, 20)
        Me.sbarExMsg.TabIndex = 63
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picLogo.Image = My.Resources.Resources.cylaZaLogo
        Me.picLogo.Location = New System.Drawing.Point(8, 9)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(65, 30)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 101
        Me.picLogo.TabStop = False
        '
        'picExit
        '
        Me.picExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picExit.Image = My.Resources.Resources.CloseButtonSM
        Me.picExit.Location = New System.Drawing.Point(1056, 4)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(38, 34)
        Me.picExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExit.TabIndex = 99
        Me.picExit.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.Navy
        Me.lbDragBar.Location = New System.Drawing.Point(4, 5)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(1095, 37)
        Me.lbDragBar.TabIndex = 100
        Me.lbDragBar.Text = "MESSAGE - "
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.OrangeRed
        Me.cmdCancel.Image = My.Resources.Resources.CancelSquare40Shadow
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(170, 496)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(162, 50)
        Me.cmdCancel.TabIndex = 104
        Me.cmdCancel.Text = "    C A N C E L"
        Me.cmdCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdContinue
        '
        Me.cmdContinue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdContinue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.ForeColor = System.Drawing.Color.ForestGreen
        Me.cmdContinue.Image = My.Resources.Resources.OKSquare40Shadow
        Me.cmdContinue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdContinue.Location = New System.Drawing.Point(421, 496)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(162, 50)
        Me.cmdContinue.TabIndex = 103
        Me.cmdContinue.Text = "C O N T I N U E"
        Me.cmdContinue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdContinue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'fBrandWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Brushed1250x572
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1099, 582)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.picFullScreen)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.panStatBar)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.tabAuthor)
        Me.Controls.Add(Me.tabImage)
        Me.Controls.Add(Me.tabCustomText)
        Me.Controls.Add(Me.panComposite)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fBrandWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WATERMARK WIZARD"
        Me.panComposite.ResumeLayout(False)
        Me.panMidCenter.ResumeLayout(False)
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImgOverlayFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefreshPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.panOptionsCM.ResumeLayout(False)
        Me.panLocBack.ResumeLayout(False)
        Me.panSelBR.ResumeLayout(False)
        CType(Me.picSelBR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelTL.ResumeLayout(False)
        CType(Me.picSelTL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelMC.ResumeLayout(False)
        CType(Me.picSelMC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelMR.ResumeLayout(False)
        CType(Me.picSelMR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelTC.ResumeLayout(False)
        CType(Me.picSelTC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelBC.ResumeLayout(False)
        CType(Me.picSelBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelML.ResumeLayout(False)
        CType(Me.picSelML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelBL.ResumeLayout(False)
        CType(Me.picSelBL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelTR.ResumeLayout(False)
        CType(Me.picSelTR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.panCTOptions.ResumeLayout(False)
        Me.panCTOptions.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.grCTSize.ResumeLayout(False)
        Me.panCTSize.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.panCTGlowColor.ResumeLayout(False)
        Me.panCTGlow.ResumeLayout(False)
        CType(Me.picCTGlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCTFontColor.ResumeLayout(False)
        Me.panCTItalic.ResumeLayout(False)
        CType(Me.picCTItalic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCTBold.ResumeLayout(False)
        CType(Me.picCTBold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panImgOptions.ResumeLayout(False)
        Me.panImgOptions.PerformLayout()
        Me.grImgSize.ResumeLayout(False)
        Me.panImgSize.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.panAuthorOptions.ResumeLayout(False)
        Me.grATSize.ResumeLayout(False)
        Me.panATSize.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.panDrawAuthor.ResumeLayout(False)
        Me.panDrawAuthor.PerformLayout()
        CType(Me.picDrawAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDrawTitle.ResumeLayout(False)
        Me.panDrawTitle.PerformLayout()
        CType(Me.picDrawTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panATGlowColor.ResumeLayout(False)
        Me.panATGlow.ResumeLayout(False)
        Me.panATGlow.PerformLayout()
        CType(Me.picATGlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAuthorFontColor.ResumeLayout(False)
        Me.panATItalic.ResumeLayout(False)
        Me.panATItalic.PerformLayout()
        CType(Me.picATItalic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panATBold.ResumeLayout(False)
        Me.panATBold.PerformLayout()
        CType(Me.picATBold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAuthor.ResumeLayout(False)
        Me.tabImage.ResumeLayout(False)
        Me.tabCustomText.ResumeLayout(False)
        Me.panStatBar.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
