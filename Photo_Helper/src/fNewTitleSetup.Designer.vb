<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fNewTitleSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fNewTitleSetup))
        Me.lbTitlePreview = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txTrailer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txStartWith = New System.Windows.Forms.TextBox()
        Me.txTitleBase = New System.Windows.Forms.TextBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbSetTitle = New System.Windows.Forms.Label()
        Me.lbAddSequenceNo = New System.Windows.Forms.Label()
        Me.lbUseYear = New System.Windows.Forms.Label()
        Me.lbUseMonth = New System.Windows.Forms.Label()
        Me.lbUseDay = New System.Windows.Forms.Label()
        Me.lbUseFullDate = New System.Windows.Forms.Label()
        Me.lbOverwriteCurrent = New System.Windows.Forms.Label()
        Me.picTakenDateHelp = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.sbarStripTSetup = New System.Windows.Forms.StatusStrip()
        Me.picUseFullDate = New System.Windows.Forms.PictureBox()
        Me.picUseDay = New System.Windows.Forms.PictureBox()
        Me.picUseMonth = New System.Windows.Forms.PictureBox()
        Me.picUseYear = New System.Windows.Forms.PictureBox()
        Me.picAddSequenceNo = New System.Windows.Forms.PictureBox()
        Me.picOverwriteCurrent = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbPreviewLabel = New System.Windows.Forms.Label()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarCurrentTitle = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.picTakenDateHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripTSetup.SuspendLayout()
        CType(Me.picUseFullDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddSequenceNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOverwriteCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbTitlePreview
        '
        Me.lbTitlePreview.BackColor = System.Drawing.Color.Transparent
        Me.lbTitlePreview.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitlePreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbTitlePreview.Location = New System.Drawing.Point(19, 160)
        Me.lbTitlePreview.Name = "lbTitlePreview"
        Me.lbTitlePreview.Size = New System.Drawing.Size(557, 15)
        Me.lbTitlePreview.TabIndex = 111
        Me.lbTitlePreview.Text = "And lets pretend that there is a legitimate Title with a date 2/14/2013 and a sequ" & _
            "ence number #351"
        Me.lbTitlePreview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(18, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Use Picture"
        '
        'txTrailer
        '
        Me.txTrailer.BackColor = System.Drawing.Color.White
        Me.txTrailer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTrailer.Location = New System.Drawing.Point(492, 119)
        Me.txTrailer.Name = "txTrailer"
        Me.txTrailer.ReadOnly = True
        Me.txTrailer.Size = New System.Drawing.Size(156, 15)
        Me.txTrailer.TabIndex = 107
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(489, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 13)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Title Trailer   (Read-Only)"
        '
        'txStartWith
        '
        Me.txStartWith.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txStartWith.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txStartWith.Location = New System.Drawing.Point(593, 70)
        Me.txStartWith.Name = "txStartWith"
        Me.txStartWith.Size = New System.Drawing.Size(55, 16)
        Me.txStartWith.TabIndex = 105
        Me.txStartWith.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txTitleBase
        '
        Me.txTitleBase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTitleBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTitleBase.Location = New System.Drawing.Point(19, 118)
        Me.txTitleBase.Name = "txTitleBase"
        Me.txTitleBase.Size = New System.Drawing.Size(466, 16)
        Me.txTitleBase.TabIndex = 100
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(3, 5)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(667, 29)
        Me.lbDragBar.TabIndex = 114
        Me.lbDragBar.Text = "Photo Helper - Picture Title Wizard"
        '
        'lbSetTitle
        '
        Me.lbSetTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbSetTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSetTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.lbSetTitle.Location = New System.Drawing.Point(16, 96)
        Me.lbSetTitle.Name = "lbSetTitle"
        Me.lbSetTitle.Size = New System.Drawing.Size(402, 15)
        Me.lbSetTitle.TabIndex = 116
        Me.lbSetTitle.Text = "Set Title With: Title Base (below) && Title Trailer (see options above)"
        Me.lbSetTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAddSequenceNo
        '
        Me.lbAddSequenceNo.BackColor = System.Drawing.Color.Transparent
        Me.lbAddSequenceNo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAddSequenceNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbAddSequenceNo.Location = New System.Drawing.Point(400, 70)
        Me.lbAddSequenceNo.Name = "lbAddSequenceNo"
        Me.lbAddSequenceNo.Size = New System.Drawing.Size(187, 15)
        Me.lbAddSequenceNo.TabIndex = 118
        Me.lbAddSequenceNo.Text = "Add Picture Number - Start With:"
        Me.lbAddSequenceNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbUseYear
        '
        Me.lbUseYear.BackColor = System.Drawing.Color.Transparent
        Me.lbUseYear.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbUseYear.Location = New System.Drawing.Point(107, 70)
        Me.lbUseYear.Name = "lbUseYear"
        Me.lbUseYear.Size = New System.Drawing.Size(40, 15)
        Me.lbUseYear.TabIndex = 120
        Me.lbUseYear.Text = "Year"
        Me.lbUseYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbUseMonth
        '
        Me.lbUseMonth.BackColor = System.Drawing.Color.Transparent
        Me.lbUseMonth.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbUseMonth.Location = New System.Drawing.Point(172, 70)
        Me.lbUseMonth.Name = "lbUseMonth"
        Me.lbUseMonth.Size = New System.Drawing.Size(50, 15)
        Me.lbUseMonth.TabIndex = 122
        Me.lbUseMonth.Text = "Month"
        Me.lbUseMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbUseDay
        '
        Me.lbUseDay.BackColor = System.Drawing.Color.Transparent
        Me.lbUseDay.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbUseDay.Location = New System.Drawing.Point(247, 70)
        Me.lbUseDay.Name = "lbUseDay"
        Me.lbUseDay.Size = New System.Drawing.Size(30, 15)
        Me.lbUseDay.TabIndex = 124
        Me.lbUseDay.Text = "Day"
        Me.lbUseDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbUseFullDate
        '
        Me.lbUseFullDate.BackColor = System.Drawing.Color.Transparent
        Me.lbUseFullDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseFullDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbUseFullDate.Location = New System.Drawing.Point(303, 70)
        Me.lbUseFullDate.Name = "lbUseFullDate"
        Me.lbUseFullDate.Size = New System.Drawing.Size(60, 15)
        Me.lbUseFullDate.TabIndex = 126
        Me.lbUseFullDate.Text = "Full Date"
        Me.lbUseFullDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbOverwriteCurrent
        '
        Me.lbOverwriteCurrent.AutoSize = True
        Me.lbOverwriteCurrent.BackColor = System.Drawing.Color.Transparent
        Me.lbOverwriteCurrent.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOverwriteCurrent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.lbOverwriteCurrent.Location = New System.Drawing.Point(39, 49)
        Me.lbOverwriteCurrent.Name = "lbOverwriteCurrent"
        Me.lbOverwriteCurrent.Size = New System.Drawing.Size(126, 15)
        Me.lbOverwriteCurrent.TabIndex = 131
        Me.lbOverwriteCurrent.Text = "Overwrite Current Title"
        Me.lbOverwriteCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOverwriteCurrent.Visible = False
        '
        'picTakenDateHelp
        '
        Me.picTakenDateHelp.BackColor = System.Drawing.Color.Transparent
        Me.picTakenDateHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTakenDateHelp.Image = My.Resources.Resources.btnHelp19
        Me.picTakenDateHelp.Location = New System.Drawing.Point(423, 93)
        Me.picTakenDateHelp.Name = "picTakenDateHelp"
        Me.picTakenDateHelp.Size = New System.Drawing.Size(19, 19)
        Me.picTakenDateHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTakenDateHelp.TabIndex = 130
        Me.picTakenDateHelp.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(621, 145)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 129
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(585, 145)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 128
        Me.picSave.TabStop = False
        '
        'sbarStripTSetup
        '
        Me.sbarStripTSetup.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStripTSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripTSetup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarCurrentTitle})
        Me.sbarStripTSetup.Location = New System.Drawing.Point(0, 193)
        Me.sbarStripTSetup.Name = "sbarStripTSetup"
        Me.sbarStripTSetup.Size = New System.Drawing.Size(670, 22)
        Me.sbarStripTSetup.TabIndex = 127
        Me.sbarStripTSetup.Text = "StatusStrip1"
        '
        'picUseFullDate
        '
        Me.picUseFullDate.BackColor = System.Drawing.Color.Transparent
        Me.picUseFullDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseFullDate.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picUseFullDate.Location = New System.Drawing.Point(283, 68)
        Me.picUseFullDate.Name = "picUseFullDate"
        Me.picUseFullDate.Size = New System.Drawing.Size(18, 18)
        Me.picUseFullDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseFullDate.TabIndex = 125
        Me.picUseFullDate.TabStop = False
        '
        'picUseDay
        '
        Me.picUseDay.BackColor = System.Drawing.Color.Transparent
        Me.picUseDay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseDay.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picUseDay.Location = New System.Drawing.Point(228, 68)
        Me.picUseDay.Name = "picUseDay"
        Me.picUseDay.Size = New System.Drawing.Size(18, 18)
        Me.picUseDay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseDay.TabIndex = 123
        Me.picUseDay.TabStop = False
        '
        'picUseMonth
        '
        Me.picUseMonth.BackColor = System.Drawing.Color.Transparent
        Me.picUseMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseMonth.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picUseMonth.Location = New System.Drawing.Point(153, 68)
        Me.picUseMonth.Name = "picUseMonth"
        Me.picUseMonth.Size = New System.Drawing.Size(18, 18)
        Me.picUseMonth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseMonth.TabIndex = 121
        Me.picUseMonth.TabStop = False
        '
        'picUseYear
        '
        Me.picUseYear.BackColor = System.Drawing.Color.Transparent
        Me.picUseYear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseYear.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picUseYear.Location = New System.Drawing.Point(88, 68)
        Me.picUseYear.Name = "picUseYear"
        Me.picUseYear.Size = New System.Drawing.Size(18, 18)
        Me.picUseYear.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseYear.TabIndex = 119
        Me.picUseYear.TabStop = False
        '
        'picAddSequenceNo
        '
        Me.picAddSequenceNo.BackColor = System.Drawing.Color.Transparent
        Me.picAddSequenceNo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picAddSequenceNo.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picAddSequenceNo.Location = New System.Drawing.Point(381, 68)
        Me.picAddSequenceNo.Name = "picAddSequenceNo"
        Me.picAddSequenceNo.Size = New System.Drawing.Size(18, 18)
        Me.picAddSequenceNo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAddSequenceNo.TabIndex = 117
        Me.picAddSequenceNo.TabStop = False
        '
        'picOverwriteCurrent
        '
        Me.picOverwriteCurrent.BackColor = System.Drawing.Color.Transparent
        Me.picOverwriteCurrent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOverwriteCurrent.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picOverwriteCurrent.Location = New System.Drawing.Point(19, 47)
        Me.picOverwriteCurrent.Name = "picOverwriteCurrent"
        Me.picOverwriteCurrent.Size = New System.Drawing.Size(18, 18)
        Me.picOverwriteCurrent.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOverwriteCurrent.TabIndex = 115
        Me.picOverwriteCurrent.TabStop = False
        Me.picOverwriteCurrent.Visible = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(636, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 112
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(36, 5)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 113
        Me.picLogo.TabStop = False
        '
        'lbPreviewLabel
        '
        Me.lbPreviewLabel.BackColor = System.Drawing.Color.Transparent
        Me.lbPreviewLabel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPreviewLabel.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbPreviewLabel.Location = New System.Drawing.Point(16, 142)
        Me.lbPreviewLabel.Name = "lbPreviewLabel"
        Me.lbPreviewLabel.Size = New System.Drawing.Size(131, 15)
        Me.lbPreviewLabel.TabIndex = 132
        Me.lbPreviewLabel.Text = "New Title Preview:"
        Me.lbPreviewLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sbarStatus
        '
        Me.sbarStatus.BackColor = System.Drawing.Color.Transparent
        Me.sbarStatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(98, 17)
        Me.sbarStatus.Text = "Reset To Current:"
        '
        'sbarCurrentTitle
        '
        Me.sbarCurrentTitle.BackColor = System.Drawing.Color.Transparent
        Me.sbarCurrentTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.sbarCurrentTitle.Name = "sbarCurrentTitle"
        Me.sbarCurrentTitle.Size = New System.Drawing.Size(63, 17)
        Me.sbarCurrentTitle.Text = "Some Title"
        '
        'fNewTitleSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(670, 215)
        Me.Controls.Add(Me.lbPreviewLabel)
        Me.Controls.Add(Me.lbOverwriteCurrent)
        Me.Controls.Add(Me.picTakenDateHelp)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.sbarStripTSetup)
        Me.Controls.Add(Me.picUseFullDate)
        Me.Controls.Add(Me.lbUseFullDate)
        Me.Controls.Add(Me.picUseDay)
        Me.Controls.Add(Me.lbUseDay)
        Me.Controls.Add(Me.picUseMonth)
        Me.Controls.Add(Me.lbUseMonth)
        Me.Controls.Add(Me.picUseYear)
        Me.Controls.Add(Me.lbUseYear)
        Me.Controls.Add(Me.picAddSequenceNo)
        Me.Controls.Add(Me.lbAddSequenceNo)
        Me.Controls.Add(Me.picOverwriteCurrent)
        Me.Controls.Add(Me.lbSetTitle)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.lbTitlePreview)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txTrailer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txStartWith)
        Me.Controls.Add(Me.txTitleBase)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fNewTitleSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fNewTitleSetup"
        CType(Me.picTakenDateHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripTSetup.ResumeLayout(False)
        Me.sbarStripTSetup.PerformLayout()
        CType(Me.picUseFullDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddSequenceNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOverwriteCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbTitlePreview As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txTrailer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txStartWith As System.Windows.Forms.TextBox
    Friend WithEvents txTitleBase As System.Windows.Forms.TextBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picOverwriteCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents lbSetTitle As System.Windows.Forms.Label
    Friend WithEvents picAddSequenceNo As System.Windows.Forms.PictureBox
    Friend WithEvents lbAddSequenceNo As System.Windows.Forms.Label
    Friend WithEvents picUseYear As System.Windows.Forms.PictureBox
    Friend WithEvents lbUseYear As System.Windows.Forms.Label
    Friend WithEvents picUseMonth As System.Windows.Forms.PictureBox
    Friend WithEvents lbUseMonth As System.Windows.Forms.Label
    Friend WithEvents picUseDay As System.Windows.Forms.PictureBox
    Friend WithEvents lbUseDay As System.Windows.Forms.Label
    Friend WithEvents picUseFullDate As System.Windows.Forms.PictureBox
    Friend WithEvents lbUseFullDate As System.Windows.Forms.Label
    Friend WithEvents sbarStripTSetup As System.Windows.Forms.StatusStrip
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picTakenDateHelp As System.Windows.Forms.PictureBox
    Friend WithEvents lbOverwriteCurrent As System.Windows.Forms.Label
    Friend WithEvents lbPreviewLabel As System.Windows.Forms.Label
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarCurrentTitle As System.Windows.Forms.ToolStripStatusLabel

End Class
