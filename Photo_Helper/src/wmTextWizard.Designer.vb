<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wmTextWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wmTextWizard))
        Me.picTitle = New System.Windows.Forms.PictureBox()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.picAuthor = New System.Windows.Forms.PictureBox()
        Me.lbAuthor = New System.Windows.Forms.Label()
        Me.picEXIF = New System.Windows.Forms.PictureBox()
        Me.lbEXIF = New System.Windows.Forms.Label()
        Me.picFileName = New System.Windows.Forms.PictureBox()
        Me.lbFileName = New System.Windows.Forms.Label()
        Me.picShutterSpeed = New System.Windows.Forms.PictureBox()
        Me.lbSpeed = New System.Windows.Forms.Label()
        Me.picLens = New System.Windows.Forms.PictureBox()
        Me.lbLens = New System.Windows.Forms.Label()
        Me.picCamera = New System.Windows.Forms.PictureBox()
        Me.lbCamera = New System.Windows.Forms.Label()
        Me.picSize = New System.Windows.Forms.PictureBox()
        Me.lbSize = New System.Windows.Forms.Label()
        Me.picFocalLength = New System.Windows.Forms.PictureBox()
        Me.lbFocalLength = New System.Windows.Forms.Label()
        Me.picAperture = New System.Windows.Forms.PictureBox()
        Me.lbAperture = New System.Windows.Forms.Label()
        Me.picPhotoDate = New System.Windows.Forms.PictureBox()
        Me.lbPhotoDate = New System.Windows.Forms.Label()
        Me.txWMMacro = New System.Windows.Forms.TextBox()
        Me.lbPreviewText = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbPreviewLabel = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.sbarStripWMTWizard = New System.Windows.Forms.StatusStrip()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmnuCText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyrightMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRightNotice = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCTextSeparator01 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEXIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShutterSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCamera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFocalLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAperture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhotoDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuCText.SuspendLayout()
        Me.SuspendLayout()
        '
        'picTitle
        '
        Me.picTitle.BackColor = System.Drawing.Color.Transparent
        Me.picTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTitle.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picTitle.Location = New System.Drawing.Point(15, 50)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(18, 18)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitle.TabIndex = 7
        Me.picTitle.TabStop = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbTitle.Location = New System.Drawing.Point(35, 51)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(30, 15)
        Me.lbTitle.TabIndex = 8
        Me.lbTitle.Text = "Title"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picAuthor
        '
        Me.picAuthor.BackColor = System.Drawing.Color.Transparent
        Me.picAuthor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picAuthor.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picAuthor.Location = New System.Drawing.Point(97, 50)
        Me.picAuthor.Name = "picAuthor"
        Me.picAuthor.Size = New System.Drawing.Size(18, 18)
        Me.picAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthor.TabIndex = 9
        Me.picAuthor.TabStop = False
        '
        'lbAuthor
        '
        Me.lbAuthor.AutoSize = True
        Me.lbAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbAuthor.Location = New System.Drawing.Point(117, 51)
        Me.lbAuthor.Name = "lbAuthor"
        Me.lbAuthor.Size = New System.Drawing.Size(44, 15)
        Me.lbAuthor.TabIndex = 10
        Me.lbAuthor.Text = "Author"
        Me.lbAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picEXIF
        '
        Me.picEXIF.BackColor = System.Drawing.Color.Transparent
        Me.picEXIF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picEXIF.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picEXIF.Location = New System.Drawing.Point(15, 75)
        Me.picEXIF.Name = "picEXIF"
        Me.picEXIF.Size = New System.Drawing.Size(18, 18)
        Me.picEXIF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEXIF.TabIndex = 13
        Me.picEXIF.TabStop = False
        '
        'lbEXIF
        '
        Me.lbEXIF.AutoSize = True
        Me.lbEXIF.BackColor = System.Drawing.Color.Transparent
        Me.lbEXIF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEXIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbEXIF.Location = New System.Drawing.Point(35, 76)
        Me.lbEXIF.Name = "lbEXIF"
        Me.lbEXIF.Size = New System.Drawing.Size(320, 15)
        Me.lbEXIF.TabIndex = 14
        Me.lbEXIF.Text = "Use Extended Available Metadata Information (EXIF Record)"
        Me.lbEXIF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picFileName
        '
        Me.picFileName.BackColor = System.Drawing.Color.Transparent
        Me.picFileName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFileName.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picFileName.Location = New System.Drawing.Point(193, 50)
        Me.picFileName.Name = "picFileName"
        Me.picFileName.Size = New System.Drawing.Size(18, 18)
        Me.picFileName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFileName.TabIndex = 11
        Me.picFileName.TabStop = False
        '
        'lbFileName
        '
        Me.lbFileName.AutoSize = True
        Me.lbFileName.BackColor = System.Drawing.Color.Transparent
        Me.lbFileName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFileName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbFileName.Location = New System.Drawing.Point(213, 51)
        Me.lbFileName.Name = "lbFileName"
        Me.lbFileName.Size = New System.Drawing.Size(60, 15)
        Me.lbFileName.TabIndex = 12
        Me.lbFileName.Text = "File Name"
        Me.lbFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picShutterSpeed
        '
        Me.picShutterSpeed.BackColor = System.Drawing.Color.Transparent
        Me.picShutterSpeed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picShutterSpeed.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picShutterSpeed.Location = New System.Drawing.Point(15, 127)
        Me.picShutterSpeed.Name = "picShutterSpeed"
        Me.picShutterSpeed.Size = New System.Drawing.Size(18, 18)
        Me.picShutterSpeed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShutterSpeed.TabIndex = 21
        Me.picShutterSpeed.TabStop = False
        '
        'lbSpeed
        '
        Me.lbSpeed.AutoSize = True
        Me.lbSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lbSpeed.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSpeed.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSpeed.Location = New System.Drawing.Point(36, 128)
        Me.lbSpeed.Name = "lbSpeed"
        Me.lbSpeed.Size = New System.Drawing.Size(133, 15)
        Me.lbSpeed.TabIndex = 22
        Me.lbSpeed.Text = "Shutter (Exposure Time)"
        Me.lbSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picLens
        '
        Me.picLens.BackColor = System.Drawing.Color.Transparent
        Me.picLens.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picLens.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picLens.Location = New System.Drawing.Point(348, 101)
        Me.picLens.Name = "picLens"
        Me.picLens.Size = New System.Drawing.Size(18, 18)
        Me.picLens.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLens.TabIndex = 19
        Me.picLens.TabStop = False
        '
        'lbLens
        '
        Me.lbLens.AutoSize = True
        Me.lbLens.BackColor = System.Drawing.Color.Transparent
        Me.lbLens.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLens.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbLens.Location = New System.Drawing.Point(368, 102)
        Me.lbLens.Name = "lbLens"
        Me.lbLens.Size = New System.Drawing.Size(31, 15)
        Me.lbLens.TabIndex = 20
        Me.lbLens.Text = "Lens"
        Me.lbLens.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCamera
        '
        Me.picCamera.BackColor = System.Drawing.Color.Transparent
        Me.picCamera.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picCamera.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picCamera.Location = New System.Drawing.Point(236, 101)
        Me.picCamera.Name = "picCamera"
        Me.picCamera.Size = New System.Drawing.Size(18, 18)
        Me.picCamera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCamera.TabIndex = 17
        Me.picCamera.TabStop = False
        '
        'lbCamera
        '
        Me.lbCamera.AutoSize = True
        Me.lbCamera.BackColor = System.Drawing.Color.Transparent
        Me.lbCamera.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCamera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCamera.Location = New System.Drawing.Point(256, 102)
        Me.lbCamera.Name = "lbCamera"
        Me.lbCamera.Size = New System.Drawing.Size(85, 15)
        Me.lbCamera.TabIndex = 18
        Me.lbCamera.Text = "Camera Model"
        Me.lbCamera.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picSize
        '
        Me.picSize.BackColor = System.Drawing.Color.Transparent
        Me.picSize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSize.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picSize.Location = New System.Drawing.Point(15, 101)
        Me.picSize.Name = "picSize"
        Me.picSize.Size = New System.Drawing.Size(18, 18)
        Me.picSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSize.TabIndex = 15
        Me.picSize.TabStop = False
        '
        'lbSize
        '
        Me.lbSize.AutoSize = True
        Me.lbSize.BackColor = System.Drawing.Color.Transparent
        Me.lbSize.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSize.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSize.Location = New System.Drawing.Point(36, 102)
        Me.lbSize.Name = "lbSize"
        Me.lbSize.Size = New System.Drawing.Size(191, 15)
        Me.lbSize.TabIndex = 16
        Me.lbSize.Text = "Photo Size (Image: Width x Height)"
        Me.lbSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picFocalLength
        '
        Me.picFocalLength.BackColor = System.Drawing.Color.Transparent
        Me.picFocalLength.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFocalLength.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picFocalLength.Location = New System.Drawing.Point(303, 127)
        Me.picFocalLength.Name = "picFocalLength"
        Me.picFocalLength.Size = New System.Drawing.Size(18, 18)
        Me.picFocalLength.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFocalLength.TabIndex = 25
        Me.picFocalLength.TabStop = False
        '
        'lbFocalLength
        '
        Me.lbFocalLength.AutoSize = True
        Me.lbFocalLength.BackColor = System.Drawing.Color.Transparent
        Me.lbFocalLength.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFocalLength.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbFocalLength.Location = New System.Drawing.Point(323, 128)
        Me.lbFocalLength.Name = "lbFocalLength"
        Me.lbFocalLength.Size = New System.Drawing.Size(75, 15)
        Me.lbFocalLength.TabIndex = 26
        Me.lbFocalLength.Text = "Focal Length"
        Me.lbFocalLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picAperture
        '
        Me.picAperture.BackColor = System.Drawing.Color.Transparent
        Me.picAperture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picAperture.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picAperture.Location = New System.Drawing.Point(174, 127)
        Me.picAperture.Name = "picAperture"
        Me.picAperture.Size = New System.Drawing.Size(18, 18)
        Me.picAperture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAperture.TabIndex = 23
        Me.picAperture.TabStop = False
        '
        'lbAperture
        '
        Me.lbAperture.AutoSize = True
        Me.lbAperture.BackColor = System.Drawing.Color.Transparent
        Me.lbAperture.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAperture.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbAperture.Location = New System.Drawing.Point(194, 128)
        Me.lbAperture.Name = "lbAperture"
        Me.lbAperture.Size = New System.Drawing.Size(96, 15)
        Me.lbAperture.TabIndex = 24
        Me.lbAperture.Text = "Aperture (f-stop)"
        Me.lbAperture.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPhotoDate
        '
        Me.picPhotoDate.BackColor = System.Drawing.Color.Transparent
        Me.picPhotoDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPhotoDate.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picPhotoDate.Location = New System.Drawing.Point(305, 50)
        Me.picPhotoDate.Name = "picPhotoDate"
        Me.picPhotoDate.Size = New System.Drawing.Size(18, 18)
        Me.picPhotoDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhotoDate.TabIndex = 27
        Me.picPhotoDate.TabStop = False
        '
        'lbPhotoDate
        '
        Me.lbPhotoDate.AutoSize = True
        Me.lbPhotoDate.BackColor = System.Drawing.Color.Transparent
        Me.lbPhotoDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPhotoDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbPhotoDate.Location = New System.Drawing.Point(325, 51)
        Me.lbPhotoDate.Name = "lbPhotoDate"
        Me.lbPhotoDate.Size = New System.Drawing.Size(71, 15)
        Me.lbPhotoDate.TabIndex = 28
        Me.lbPhotoDate.Text = "Picture Date"
        Me.lbPhotoDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txWMMacro
        '
        Me.txWMMacro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txWMMacro.ContextMenuStrip = Me.cmnuCText
        Me.txWMMacro.Location = New System.Drawing.Point(16, 174)
        Me.txWMMacro.Multiline = True
        Me.txWMMacro.Name = "txWMMacro"
        Me.txWMMacro.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txWMMacro.Size = New System.Drawing.Size(383, 83)
        Me.txWMMacro.TabIndex = 29
        '
        'lbPreviewText
        '
        Me.lbPreviewText.BackColor = System.Drawing.Color.Transparent
        Me.lbPreviewText.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbPreviewText.Location = New System.Drawing.Point(16, 276)
        Me.lbPreviewText.Name = "lbPreviewText"
        Me.lbPreviewText.Size = New System.Drawing.Size(383, 119)
        Me.lbPreviewText.TabIndex = 30
        Me.lbPreviewText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Watermark Text Macro"
        '
        'lbPreviewLabel
        '
        Me.lbPreviewLabel.BackColor = System.Drawing.Color.Transparent
        Me.lbPreviewLabel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPreviewLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lbPreviewLabel.Location = New System.Drawing.Point(16, 259)
        Me.lbPreviewLabel.Name = "lbPreviewLabel"
        Me.lbPreviewLabel.Size = New System.Drawing.Size(253, 17)
        Me.lbPreviewLabel.TabIndex = 130
        Me.lbPreviewLabel.Text = "WATERMARK TEXT PREVIEW"
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(385, 9)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 131
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(33, 6)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 25)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 132
        Me.picLogo.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(2, 3)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(415, 29)
        Me.lbDragBar.TabIndex = 133
        Me.lbDragBar.Text = "Watermark Text Wizard"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(379, 407)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(28, 28)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 135
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(259, 407)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(28, 28)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 134
        Me.picSave.TabStop = False
        '
        'sbarStripWMTWizard
        '
        Me.sbarStripWMTWizard.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStripWMTWizard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripWMTWizard.Location = New System.Drawing.Point(0, 438)
        Me.sbarStripWMTWizard.Name = "sbarStripWMTWizard"
        Me.sbarStripWMTWizard.Size = New System.Drawing.Size(420, 22)
        Me.sbarStripWMTWizard.TabIndex = 136
        Me.sbarStripWMTWizard.Text = "StatusStrip1"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(91, 413)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 17)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "SAVE CURRENT SETTINGS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(295, 413)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "OR CANCEL"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmnuCText
        '
        Me.cmnuCText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyrightMark, Me.mnuCRightNotice, Me.cmnuCTextSeparator01, Me.cmnuCopy, Me.cmnuCopyAll, Me.cmnuPaste})
        Me.cmnuCText.Name = "cmnuCText"
        Me.cmnuCText.Size = New System.Drawing.Size(170, 140)
        '
        'mnuCopyrightMark
        '
        Me.mnuCopyrightMark.Image = My.Resources.Resources.cRight20_Blue
        Me.mnuCopyrightMark.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCopyrightMark.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCopyrightMark.Name = "mnuCopyrightMark"
        Me.mnuCopyrightMark.Size = New System.Drawing.Size(169, 26)
        Me.mnuCopyrightMark.Text = "Copyright &Mark"
        '
        'mnuCRightNotice
        '
        Me.mnuCRightNotice.Image = My.Resources.Resources.cRight20_Red
        Me.mnuCRightNotice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCRightNotice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCRightNotice.Name = "mnuCRightNotice"
        Me.mnuCRightNotice.Size = New System.Drawing.Size(169, 26)
        Me.mnuCRightNotice.Text = "Copyright &Notice"
        '
        'cmnuCTextSeparator01
        '
        Me.cmnuCTextSeparator01.Name = "cmnuCTextSeparator01"
        Me.cmnuCTextSeparator01.Size = New System.Drawing.Size(166, 6)
        '
        'cmnuCopy
        '
        Me.cmnuCopy.Name = "cmnuCopy"
        Me.cmnuCopy.Size = New System.Drawing.Size(169, 26)
        Me.cmnuCopy.Text = "&Copy"
        '
        'cmnuCopyAll
        '
        Me.cmnuCopyAll.Name = "cmnuCopyAll"
        Me.cmnuCopyAll.Size = New System.Drawing.Size(169, 26)
        Me.cmnuCopyAll.Text = "Copy &All"
        '
        'cmnuPaste
        '
        Me.cmnuPaste.Name = "cmnuPaste"
        Me.cmnuPaste.Size = New System.Drawing.Size(169, 26)
        Me.cmnuPaste.Text = "&Paste"
        '
        'wmTextWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(420, 460)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.sbarStripWMTWizard)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbPreviewText)
        Me.Controls.Add(Me.txWMMacro)
        Me.Controls.Add(Me.picPhotoDate)
        Me.Controls.Add(Me.lbPhotoDate)
        Me.Controls.Add(Me.picFocalLength)
        Me.Controls.Add(Me.lbFocalLength)
        Me.Controls.Add(Me.picAperture)
        Me.Controls.Add(Me.lbAperture)
        Me.Controls.Add(Me.picShutterSpeed)
        Me.Controls.Add(Me.lbSpeed)
        Me.Controls.Add(Me.picLens)
        Me.Controls.Add(Me.lbLens)
        Me.Controls.Add(Me.picCamera)
        Me.Controls.Add(Me.lbCamera)
        Me.Controls.Add(Me.picSize)
        Me.Controls.Add(Me.lbSize)
        Me.Controls.Add(Me.picEXIF)
        Me.Controls.Add(Me.lbEXIF)
        Me.Controls.Add(Me.picFileName)
        Me.Controls.Add(Me.lbFileName)
        Me.Controls.Add(Me.picAuthor)
        Me.Controls.Add(Me.lbAuthor)
        Me.Controls.Add(Me.picTitle)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.lbPreviewLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wmTextWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "wmTextWizard"
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEXIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShutterSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCamera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFocalLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAperture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhotoDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuCText.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents picAuthor As System.Windows.Forms.PictureBox
    Friend WithEvents lbAuthor As System.Windows.Forms.Label
    Friend WithEvents picEXIF As System.Windows.Forms.PictureBox
    Friend WithEvents lbEXIF As System.Windows.Forms.Label
    Friend WithEvents picFileName As System.Windows.Forms.PictureBox
    Friend WithEvents lbFileName As System.Windows.Forms.Label
    Friend WithEvents picShutterSpeed As System.Windows.Forms.PictureBox
    Friend WithEvents lbSpeed As System.Windows.Forms.Label
    Friend WithEvents picLens As System.Windows.Forms.PictureBox
    Friend WithEvents lbLens As System.Windows.Forms.Label
    Friend WithEvents picCamera As System.Windows.Forms.PictureBox
    Friend WithEvents lbCamera As System.Windows.Forms.Label
    Friend WithEvents picSize As System.Windows.Forms.PictureBox
    Friend WithEvents lbSize As System.Windows.Forms.Label
    Friend WithEvents picFocalLength As System.Windows.Forms.PictureBox
    Friend WithEvents lbFocalLength As System.Windows.Forms.Label
    Friend WithEvents picAperture As System.Windows.Forms.PictureBox
    Friend WithEvents lbAperture As System.Windows.Forms.Label
    Friend WithEvents picPhotoDate As System.Windows.Forms.PictureBox
    Friend WithEvents lbPhotoDate As System.Windows.Forms.Label
    Friend WithEvents txWMMacro As System.Windows.Forms.TextBox
    Friend WithEvents lbPreviewText As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbPreviewLabel As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents sbarStripWMTWizard As System.Windows.Forms.StatusStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmnuCText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyrightMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCRightNotice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCTextSeparator01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPaste As System.Windows.Forms.ToolStripMenuItem
End Class
