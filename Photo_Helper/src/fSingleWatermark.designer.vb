Partial Public Class fSingleWatermark
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSingleWatermark))
        Me.Label41 = New System.Windows.Forms.Label
        Me.lbLocation = New System.Windows.Forms.Label
        Me.panGlowColor = New System.Windows.Forms.Panel
        Me.lbGlowColor = New System.Windows.Forms.Label
        Me.panFontColor = New System.Windows.Forms.Panel
        Me.lbFontColor = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.trackOpacity = New System.Windows.Forms.TrackBar
        Me.lbSMedium = New System.Windows.Forms.Label
        Me.lbSLarge = New System.Windows.Forms.Label
        Me.lbSMax = New System.Windows.Forms.Label
        Me.lbSSmall = New System.Windows.Forms.Label
        Me.lbFont = New System.Windows.Forms.Label
        Me.txCustomText = New System.Windows.Forms.TextBox
        Me.cmnuCText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyrightMark = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCRightNotice = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuCTextSeparator01 = New System.Windows.Forms.ToolStripSeparator
        Me.cmnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuCopyAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.lbUseGlow = New System.Windows.Forms.Label
        Me.lbUseBitmap = New System.Windows.Forms.Label
        Me.txGrPath = New System.Windows.Forms.TextBox
        Me.lbDragBar = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbPreview = New System.Windows.Forms.Label
        Me.lbSelectedOpacity = New System.Windows.Forms.Label
        Me.picUseBitmap = New System.Windows.Forms.PictureBox
        Me.picBR = New System.Windows.Forms.PictureBox
        Me.picRefreshCText = New System.Windows.Forms.PictureBox
        Me.picBC = New System.Windows.Forms.PictureBox
        Me.picBL = New System.Windows.Forms.PictureBox
        Me.picMR = New System.Windows.Forms.PictureBox
        Me.picMC = New System.Windows.Forms.PictureBox
        Me.picML = New System.Windows.Forms.PictureBox
        Me.picTR = New System.Windows.Forms.PictureBox
        Me.picTC = New System.Windows.Forms.PictureBox
        Me.picTL = New System.Windows.Forms.PictureBox
        Me.picCancel = New System.Windows.Forms.PictureBox
        Me.picSave = New System.Windows.Forms.PictureBox
        Me.picFullScreen = New System.Windows.Forms.PictureBox
        Me.panPhoto = New System.Windows.Forms.Panel
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.picSLarg = New System.Windows.Forms.PictureBox
        Me.picSMedium = New System.Windows.Forms.PictureBox
        Me.sbarStripSWMark = New System.Windows.Forms.StatusStrip
        Me.picSSmall = New System.Windows.Forms.PictureBox
        Me.picClose = New System.Windows.Forms.PictureBox
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.picSMax = New System.Windows.Forms.PictureBox
        Me.picUseGlow = New System.Windows.Forms.PictureBox
        Me.picFontSelect = New System.Windows.Forms.PictureBox
        Me.picGetGraphFile = New System.Windows.Forms.PictureBox
        Me.ttipSingleWatermark = New System.Windows.Forms.ToolTip(Me.components)
        Me.picWMTextWizard = New System.Windows.Forms.PictureBox
        Me.picHelpWMark = New System.Windows.Forms.PictureBox
        Me.panGlowColor.SuspendLayout()
        Me.panFontColor.SuspendLayout()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuCText.SuspendLayout()
        CType(Me.picUseBitmap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefreshCText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPhoto.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSLarg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSMedium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseGlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetGraphFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(32, 165)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(214, 15)
        Me.Label41.TabIndex = 121
        Me.Label41.Text = "Custom Text To Be Used As Watermark"
        '
        'lbLocation
        '
        Me.lbLocation.BackColor = System.Drawing.Color.Transparent
        Me.lbLocation.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.lbLocation.Location = New System.Drawing.Point(348, 199)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(86, 37)
        Me.lbLocation.TabIndex = 118
        Me.lbLocation.Text = "WATERMARK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LOCATION"
        Me.lbLocation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttipSingleWatermark.SetToolTip(Me.lbLocation, "Watermark Location:  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Roll your mouse over the picture below " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and click the blue W to select a new" & _
                " watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'panGlowColor
        '
        Me.panGlowColor.BackColor = System.Drawing.Color.White
        Me.panGlowColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panGlowColor.Controls.Add(Me.lbGlowColor)
        Me.panGlowColor.Location = New System.Drawing.Point(336, 137)
        Me.panGlowColor.Name = "panGlowColor"
        Me.panGlowColor.Size = New System.Drawing.Size(102, 22)
        Me.panGlowColor.TabIndex = 117
        '
        'lbGlowColor
        '
        Me.lbGlowColor.BackColor = System.Drawing.Color.Transparent
        Me.lbGlowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbGlowColor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGlowColor.ForeColor = System.Drawing.Color.DimGray
        Me.lbGlowColor.Location = New System.Drawing.Point(0, 0)
        Me.lbGlowColor.Name = "lbGlowColor"
        Me.lbGlowColor.Size = New System.Drawing.Size(102, 22)
        Me.lbGlowColor.TabIndex = 6
        Me.lbGlowColor.Text = "GLOW COLOR"
        Me.lbGlowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panFontColor
        '
        Me.panFontColor.BackColor = System.Drawing.Color.Black
        Me.panFontColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panFontColor.Controls.Add(Me.lbFontColor)
        Me.panFontColor.Location = New System.Drawing.Point(286, 106)
        Me.panFontColor.Name = "panFontColor"
        Me.panFontColor.Size = New System.Drawing.Size(152, 22)
        Me.panFontColor.TabIndex = 116
        '
        'lbFontColor
        '
        Me.lbFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbFontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbFontColor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbFontColor.Location = New System.Drawing.Point(0, 0)
        Me.lbFontColor.Name = "lbFontColor"
        Me.lbFontColor.Size = New System.Drawing.Size(152, 22)
        Me.lbFontColor.TabIndex = 6
        Me.lbFontColor.Text = "FONT COLOR"
        Me.lbFontColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(47, 350)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(180, 13)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "Valid opacity values are 1 to 100%"
        '
        'trackOpacity
        '
        Me.trackOpacity.AutoSize = False
        Me.trackOpacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.trackOpacity.Location = New System.Drawing.Point(42, 325)
        Me.trackOpacity.Maximum = 100
        Me.trackOpacity.Minimum = 1
        Me.trackOpacity.Name = "trackOpacity"
        Me.trackOpacity.Size = New System.Drawing.Size(286, 45)
        Me.trackOpacity.TabIndex = 89
        Me.trackOpacity.TickFrequency = 10
        Me.trackOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackOpacity.Value = 100
        '
        'lbSMedium
        '
        Me.lbSMedium.AutoSize = True
        Me.lbSMedium.BackColor = System.Drawing.Color.Transparent
        Me.lbSMedium.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbSMedium.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbSMedium.Location = New System.Drawing.Point(201, 302)
        Me.lbSMedium.Name = "lbSMedium"
        Me.lbSMedium.Size = New System.Drawing.Size(52, 13)
        Me.lbSMedium.TabIndex = 113
        Me.lbSMedium.Text = "MEDIUM"
        '
        'lbSLarge
        '
        Me.lbSLarge.AutoSize = True
        Me.lbSLarge.BackColor = System.Drawing.Color.Transparent
        Me.lbSLarge.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbSLarge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbSLarge.Location = New System.Drawing.Point(127, 303)
        Me.lbSLarge.Name = "lbSLarge"
        Me.lbSLarge.Size = New System.Drawing.Size(40, 13)
        Me.lbSLarge.TabIndex = 115
        Me.lbSLarge.Text = "LARGE"
        '
        'lbSMax
        '
        Me.lbSMax.AutoSize = True
        Me.lbSMax.BackColor = System.Drawing.Color.Transparent
        Me.lbSMax.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbSMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbSMax.Location = New System.Drawing.Point(58, 303)
        Me.lbSMax.Name = "lbSMax"
        Me.lbSMax.Size = New System.Drawing.Size(31, 13)
        Me.lbSMax.TabIndex = 106
        Me.lbSMax.Text = "MAX"
        '
        'lbSSmall
        '
        Me.lbSSmall.AutoSize = True
        Me.lbSSmall.BackColor = System.Drawing.Color.Transparent
        Me.lbSSmall.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbSSmall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbSSmall.Location = New System.Drawing.Point(288, 302)
        Me.lbSSmall.Name = "lbSSmall"
        Me.lbSSmall.Size = New System.Drawing.Size(40, 13)
        Me.lbSSmall.TabIndex = 111
        Me.lbSSmall.Text = "SMALL"
        '
        'lbFont
        '
        Me.lbFont.BackColor = System.Drawing.Color.Transparent
        Me.lbFont.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFont.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbFont.Location = New System.Drawing.Point(35, 109)
        Me.lbFont.Name = "lbFont"
        Me.lbFont.Size = New System.Drawing.Size(202, 47)
        Me.lbFont.TabIndex = 107
        Me.lbFont.Text = "Segoe UI Semibold, 9pt, Bold"
        '
        'txCustomText
        '
        Me.txCustomText.BackColor = System.Drawing.Color.White
        Me.txCustomText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txCustomText.ContextMenuStrip = Me.cmnuCText
        Me.txCustomText.Enabled = False
        Me.txCustomText.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCustomText.Location = New System.Drawing.Point(36, 184)
        Me.txCustomText.Multiline = True
        Me.txCustomText.Name = "txCustomText"
        Me.txCustomText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txCustomText.Size = New System.Drawing.Size(296, 85)
        Me.txCustomText.TabIndex = 105
        '
        'cmnuCText
        '
        Me.cmnuCText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyrightMark, Me.mnuCRightNotice, Me.cmnuCTextSeparator01, Me.cmnuCopy, Me.cmnuCopyAll, Me.cmnuPaste})
        Me.cmnuCText.Name = "cmnuCText"
        Me.cmnuCText.Size = New System.Drawing.Size(240, 140)
        '
        'mnuCopyrightMark
        '
        Me.mnuCopyrightMark.Image = My.Resources.Resources.cRight20_Blue
        Me.mnuCopyrightMark.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCopyrightMark.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCopyrightMark.Name = "mnuCopyrightMark"
        Me.mnuCopyrightMark.Size = New System.Drawing.Size(239, 26)
        Me.mnuCopyrightMark.Text = "Copyright &Mark"
        '
        'mnuCRightNotice
        '
        Me.mnuCRightNotice.Image = My.Resources.Resources.cRight20_Red
        Me.mnuCRightNotice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCRightNotice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCRightNotice.Name = "mnuCRightNotice"
        Me.mnuCRightNotice.Size = New System.Drawing.Size(239, 26)
        Me.mnuCRightNotice.Text = "Copyright &Notice ( © 2013 . . .)"
        '
        'cmnuCTextSeparator01
        '
        Me.cmnuCTextSeparator01.Name = "cmnuCTextSeparator01"
        Me.cmnuCTextSeparator01.Size = New System.Drawing.Size(236, 6)
        '
        'cmnuCopy
        '
        Me.cmnuCopy.Name = "cmnuCopy"
        Me.cmnuCopy.Size = New System.Drawing.Size(239, 26)
        Me.cmnuCopy.Text = "&Copy"
        '
        'cmnuCopyAll
        '
        Me.cmnuCopyAll.Name = "cmnuCopyAll"
        Me.cmnuCopyAll.Size = New System.Drawing.Size(239, 26)
        Me.cmnuCopyAll.Text = "Copy &All"
        '
        'cmnuPaste
        '
        Me.cmnuPaste.Name = "cmnuPaste"
        Me.cmnuPaste.Size = New System.Drawing.Size(239, 26)
        Me.cmnuPaste.Text = "&Paste"
        '
        'lbUseGlow
        '
        Me.lbUseGlow.AutoSize = True
        Me.lbUseGlow.BackColor = System.Drawing.Color.Transparent
        Me.lbUseGlow.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbUseGlow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbUseGlow.Location = New System.Drawing.Point(265, 140)
        Me.lbUseGlow.Name = "lbUseGlow"
        Me.lbUseGlow.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbUseGlow.Size = New System.Drawing.Size(65, 15)
        Me.lbUseGlow.TabIndex = 6
        Me.lbUseGlow.Text = "Glow Effect"
        Me.lbUseGlow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbUseBitmap
        '
        Me.lbUseBitmap.AutoSize = True
        Me.lbUseBitmap.BackColor = System.Drawing.Color.Transparent
        Me.lbUseBitmap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseBitmap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbUseBitmap.Location = New System.Drawing.Point(52, 56)
        Me.lbUseBitmap.Name = "lbUseBitmap"
        Me.lbUseBitmap.Size = New System.Drawing.Size(184, 15)
        Me.lbUseBitmap.TabIndex = 102
        Me.lbUseBitmap.Text = "Use Existing Image As Watermark"
        '
        'txGrPath
        '
        Me.txGrPath.BackColor = System.Drawing.Color.White
        Me.txGrPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txGrPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txGrPath.ForeColor = System.Drawing.Color.SlateGray
        Me.txGrPath.Location = New System.Drawing.Point(35, 76)
        Me.txGrPath.Name = "txGrPath"
        Me.txGrPath.ReadOnly = True
        Me.txGrPath.Size = New System.Drawing.Size(362, 16)
        Me.txGrPath.TabIndex = 100
        Me.txGrPath.TabStop = False
        Me.txGrPath.Text = "[ Please make a folder selection ]"
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(3, 2)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 4, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(774, 29)
        Me.lbDragBar.TabIndex = 126
        Me.lbDragBar.Text = "Digital Photo Helper by Example Imaging Co.  "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(38, 281)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "SIZE AND OPACITY"
        '
        'lbPreview
        '
        Me.lbPreview.BackColor = System.Drawing.Color.Transparent
        Me.lbPreview.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lbPreview.Location = New System.Drawing.Point(456, 56)
        Me.lbPreview.Name = "lbPreview"
        Me.lbPreview.Size = New System.Drawing.Size(253, 17)
        Me.lbPreview.TabIndex = 129
        Me.lbPreview.Text = "IMAGE WITH WATERMARK PREVIEW"
        Me.lbPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lbSelectedOpacity
        '
        Me.lbSelectedOpacity.AutoSize = True
        Me.lbSelectedOpacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbSelectedOpacity.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbSelectedOpacity.Location = New System.Drawing.Point(233, 350)
        Me.lbSelectedOpacity.Name = "lbSelectedOpacity"
        Me.lbSelectedOpacity.Size = New System.Drawing.Size(85, 13)
        Me.lbSelectedOpacity.TabIndex = 144
        Me.lbSelectedOpacity.Text = "(Current: 100%)"
        '
        'picUseBitmap
        '
        Me.picUseBitmap.BackColor = System.Drawing.Color.Transparent
        Me.picUseBitmap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseBitmap.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picUseBitmap.Location = New System.Drawing.Point(32, 54)
        Me.picUseBitmap.Name = "picUseBitmap"
        Me.picUseBitmap.Size = New System.Drawing.Size(18, 18)
        Me.picUseBitmap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseBitmap.TabIndex = 145
        Me.picUseBitmap.TabStop = False
        '
        'picBR
        '
        Me.picBR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBR.BackColor = System.Drawing.Color.Transparent
        Me.picBR.Location = New System.Drawing.Point(411, 335)
        Me.picBR.Name = "picBR"
        Me.picBR.Size = New System.Drawing.Size(27, 42)
        Me.picBR.TabIndex = 142
        Me.picBR.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picBR, "Watermark Location:  Bottom-Right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picRefreshCText
        '
        Me.picRefreshCText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefreshCText.BackColor = System.Drawing.Color.Transparent
        Me.picRefreshCText.Image = My.Resources.Resources.Refresh30_Teal
        Me.picRefreshCText.Location = New System.Drawing.Point(290, 245)
        Me.picRefreshCText.Name = "picRefreshCText"
        Me.picRefreshCText.Size = New System.Drawing.Size(24, 24)
        Me.picRefreshCText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRefreshCText.TabIndex = 143
        Me.picRefreshCText.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picRefreshCText, "Refresh Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click here to refresh the image preview with your new watermark text.")
        Me.picRefreshCText.Visible = False
        '
        'picBC
        '
        Me.picBC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBC.BackColor = System.Drawing.Color.Transparent
        Me.picBC.Location = New System.Drawing.Point(378, 335)
        Me.picBC.Name = "picBC"
        Me.picBC.Size = New System.Drawing.Size(27, 42)
        Me.picBC.TabIndex = 141
        Me.picBC.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picBC, "Watermark Location:  Bottom-Center" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picBL
        '
        Me.picBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBL.BackColor = System.Drawing.Color.Transparent
        Me.picBL.Location = New System.Drawing.Point(345, 335)
        Me.picBL.Name = "picBL"
        Me.picBL.Size = New System.Drawing.Size(27, 42)
        Me.picBL.TabIndex = 140
        Me.picBL.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picBL, "Watermark Location:  Bottom-Left" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picMR
        '
        Me.picMR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMR.BackColor = System.Drawing.Color.Transparent
        Me.picMR.Location = New System.Drawing.Point(411, 288)
        Me.picMR.Name = "picMR"
        Me.picMR.Size = New System.Drawing.Size(27, 42)
        Me.picMR.TabIndex = 139
        Me.picMR.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picMR, "Watermark Location:  Middle-Right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picMC
        '
        Me.picMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMC.BackColor = System.Drawing.Color.Transparent
        Me.picMC.Location = New System.Drawing.Point(378, 288)
        Me.picMC.Name = "picMC"
        Me.picMC.Size = New System.Drawing.Size(27, 42)
        Me.picMC.TabIndex = 138
        Me.picMC.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picMC, "Watermark Location:  Middle-Center" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picML
        '
        Me.picML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picML.BackColor = System.Drawing.Color.Transparent
        Me.picML.Location = New System.Drawing.Point(345, 288)
        Me.picML.Name = "picML"
        Me.picML.Size = New System.Drawing.Size(27, 42)
        Me.picML.TabIndex = 137
        Me.picML.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picML, "Watermark Location:  Middle-Left" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picTR
        '
        Me.picTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTR.BackColor = System.Drawing.Color.Transparent
        Me.picTR.Location = New System.Drawing.Point(411, 240)
        Me.picTR.Name = "picTR"
        Me.picTR.Size = New System.Drawing.Size(27, 42)
        Me.picTR.TabIndex = 136
        Me.picTR.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picTR, "Watermark Location:  Top-Right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picTC
        '
        Me.picTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTC.BackColor = System.Drawing.Color.Transparent
        Me.picTC.Location = New System.Drawing.Point(378, 240)
        Me.picTC.Name = "picTC"
        Me.picTC.Size = New System.Drawing.Size(27, 42)
        Me.picTC.TabIndex = 135
        Me.picTC.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picTC, "Watermark Location:  Top-Center" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picTL
        '
        Me.picTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTL.BackColor = System.Drawing.Color.Transparent
        Me.picTL.Location = New System.Drawing.Point(345, 240)
        Me.picTL.Name = "picTL"
        Me.picTL.Size = New System.Drawing.Size(27, 42)
        Me.picTL.TabIndex = 134
        Me.picTL.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picTL, "Watermark Location:  Top-Left" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the blue W to select a new watermark location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orange W indicates your current selection.")
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(715, 349)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 133
        Me.picCancel.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picCancel, "Cancel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cancel watermark creation and close the window.")
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(715, 313)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 132
        Me.picSave.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picSave, "Save Watermark" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the button to save the current image with" & _
                " watermark.")
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Transparent
        Me.picFullScreen.Image = My.Resources.Resources.bntFullScreen30
        Me.picFullScreen.Location = New System.Drawing.Point(722, 52)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(30, 30)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 131
        Me.picFullScreen.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picFullScreen, "Full Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the button to show full screen preview.")
        '
        'panPhoto
        '
        Me.panPhoto.BackColor = System.Drawing.Color.Transparent
        Me.panPhoto.BackgroundImage = My.Resources.Resources.wmPhBackPortrait
        Me.panPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panPhoto.Controls.Add(Me.picPhoto)
        Me.panPhoto.Location = New System.Drawing.Point(482, 83)
        Me.panPhoto.Name = "panPhoto"
        Me.panPhoto.Size = New System.Drawing.Size(200, 300)
        Me.panPhoto.TabIndex = 130
        '
        'picPhoto
        '
        Me.picPhoto.BackgroundImage = My.Resources.Resources.NoImage
        Me.picPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPhoto.Location = New System.Drawing.Point(4, 4)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(189, 289)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picPhoto, "Full Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the picture to show full screen preview.")
        '
        'picSLarg
        '
        Me.picSLarg.BackColor = System.Drawing.Color.Transparent
        Me.picSLarg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSLarg.Image = My.Resources.Resources.optButtonChecked
        Me.picSLarg.Location = New System.Drawing.Point(107, 300)
        Me.picSLarg.Name = "picSLarg"
        Me.picSLarg.Size = New System.Drawing.Size(18, 18)
        Me.picSLarg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSLarg.TabIndex = 114
        Me.picSLarg.TabStop = False
        '
        'picSMedium
        '
        Me.picSMedium.BackColor = System.Drawing.Color.Transparent
        Me.picSMedium.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSMedium.Image = My.Resources.Resources.optButtonChecked
        Me.picSMedium.Location = New System.Drawing.Point(181, 300)
        Me.picSMedium.Name = "picSMedium"
        Me.picSMedium.Size = New System.Drawing.Size(18, 18)
        Me.picSMedium.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSMedium.TabIndex = 112
        Me.picSMedium.TabStop = False
        '
        'sbarStripSWMark
        '
        Me.sbarStripSWMark.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStripSWMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripSWMark.Location = New System.Drawing.Point(0, 418)
        Me.sbarStripSWMark.Name = "sbarStripSWMark"
        Me.sbarStripSWMark.Size = New System.Drawing.Size(780, 22)
        Me.sbarStripSWMark.TabIndex = 127
        Me.sbarStripSWMark.Text = "StatusStrip1"
        '
        'picSSmall
        '
        Me.picSSmall.BackColor = System.Drawing.Color.Transparent
        Me.picSSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSSmall.Image = My.Resources.Resources.optButtonChecked
        Me.picSSmall.Location = New System.Drawing.Point(268, 300)
        Me.picSSmall.Name = "picSSmall"
        Me.picSSmall.Size = New System.Drawing.Size(18, 18)
        Me.picSSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSSmall.TabIndex = 110
        Me.picSSmall.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(745, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 124
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(38, 6)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 125
        Me.picLogo.TabStop = False
        '
        'picSMax
        '
        Me.picSMax.BackColor = System.Drawing.Color.Transparent
        Me.picSMax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSMax.Image = My.Resources.Resources.optButtonChecked
        Me.picSMax.Location = New System.Drawing.Point(38, 300)
        Me.picSMax.Name = "picSMax"
        Me.picSMax.Size = New System.Drawing.Size(18, 18)
        Me.picSMax.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSMax.TabIndex = 101
        Me.picSMax.TabStop = False
        '
        'picUseGlow
        '
        Me.picUseGlow.BackColor = System.Drawing.Color.Transparent
        Me.picUseGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseGlow.Image = My.Resources.Resources.chkBox18Check
        Me.picUseGlow.Location = New System.Drawing.Point(245, 140)
        Me.picUseGlow.Name = "picUseGlow"
        Me.picUseGlow.Size = New System.Drawing.Size(18, 18)
        Me.picUseGlow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseGlow.TabIndex = 0
        Me.picUseGlow.TabStop = False
        '
        'picFontSelect
        '
        Me.picFontSelect.Image = My.Resources.Resources.btnFont30
        Me.picFontSelect.Location = New System.Drawing.Point(245, 106)
        Me.picFontSelect.Name = "picFontSelect"
        Me.picFontSelect.Size = New System.Drawing.Size(28, 28)
        Me.picFontSelect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFontSelect.TabIndex = 108
        Me.picFontSelect.TabStop = False
        '
        'picGetGraphFile
        '
        Me.picGetGraphFile.BackColor = System.Drawing.Color.Transparent
        Me.picGetGraphFile.Image = CType(resources.GetObject("picGetGraphFile.Image"), System.Drawing.Image)
        Me.picGetGraphFile.Location = New System.Drawing.Point(408, 68)
        Me.picGetGraphFile.Name = "picGetGraphFile"
        Me.picGetGraphFile.Size = New System.Drawing.Size(30, 30)
        Me.picGetGraphFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetGraphFile.TabIndex = 103
        Me.picGetGraphFile.TabStop = False
        '
        'picWMTextWizard
        '
        Me.picWMTextWizard.BackColor = System.Drawing.Color.Transparent
        Me.picWMTextWizard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMTextWizard.Image = My.Resources.Resources.btnSettings19
        Me.picWMTextWizard.Location = New System.Drawing.Point(288, 159)
        Me.picWMTextWizard.Name = "picWMTextWizard"
        Me.picWMTextWizard.Size = New System.Drawing.Size(19, 19)
        Me.picWMTextWizard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMTextWizard.TabIndex = 190
        Me.picWMTextWizard.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picWMTextWizard, "Watermark Text Wizard" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Click the button to start the Watermark Wizard. You will be able" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to create watermark text with " & _
                "EXIF data macros.")
        '
        'picHelpWMark
        '
        Me.picHelpWMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpWMark.Image = My.Resources.Resources.btnHelp19
        Me.picHelpWMark.Location = New System.Drawing.Point(313, 159)
        Me.picHelpWMark.Name = "picHelpWMark"
        Me.picHelpWMark.Size = New System.Drawing.Size(19, 19)
        Me.picHelpWMark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpWMark.TabIndex = 189
        Me.picHelpWMark.TabStop = False
        Me.ttipSingleWatermark.SetToolTip(Me.picHelpWMark, "Watermark Text Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the button for more inform" & _
                "ation on creating watermark text.")
        '
        'fSingleWatermark
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(780, 440)
        Me.Controls.Add(Me.picWMTextWizard)
        Me.Controls.Add(Me.picHelpWMark)
        Me.Controls.Add(Me.picUseBitmap)
        Me.Controls.Add(Me.lbSelectedOpacity)
        Me.Controls.Add(Me.picBR)
        Me.Controls.Add(Me.picBC)
        Me.Controls.Add(Me.picBL)
        Me.Controls.Add(Me.picMR)
        Me.Controls.Add(Me.picRefreshCText)
        Me.Controls.Add(Me.picMC)
        Me.Controls.Add(Me.picML)
        Me.Controls.Add(Me.picTR)
        Me.Controls.Add(Me.picTC)
        Me.Controls.Add(Me.picTL)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.picFullScreen)
        Me.Controls.Add(Me.panPhoto)
        Me.Controls.Add(Me.lbPreview)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picSLarg)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.picSMedium)
        Me.Controls.Add(Me.sbarStripSWMark)
        Me.Controls.Add(Me.picSSmall)
        Me.Controls.Add(Me.trackOpacity)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picSMax)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.lbLocation)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lbUseGlow)
        Me.Controls.Add(Me.txCustomText)
        Me.Controls.Add(Me.picUseGlow)
        Me.Controls.Add(Me.panGlowColor)
        Me.Controls.Add(Me.txGrPath)
        Me.Controls.Add(Me.panFontColor)
        Me.Controls.Add(Me.lbFont)
        Me.Controls.Add(Me.picFontSelect)
        Me.Controls.Add(Me.lbSMedium)
        Me.Controls.Add(Me.lbSLarge)
        Me.Controls.Add(Me.lbSMax)
        Me.Controls.Add(Me.lbSSmall)
        Me.Controls.Add(Me.lbUseBitmap)
        Me.Controls.Add(Me.picGetGraphFile)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fSingleWatermark"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fSingleWatermark"
        Me.panGlowColor.ResumeLayout(False)
        Me.panFontColor.ResumeLayout(False)
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuCText.ResumeLayout(False)
        CType(Me.picUseBitmap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefreshCText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPhoto.ResumeLayout(False)
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSLarg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSMedium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseGlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetGraphFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
