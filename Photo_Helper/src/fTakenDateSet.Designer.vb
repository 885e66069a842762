<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTakenDateSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fTakenDateSet))
        Me.dtpicCameraTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpicCameraDate = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbDays = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbHours = New System.Windows.Forms.ComboBox()
        Me.cmbSeconds = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbMinutes = New System.Windows.Forms.ComboBox()
        Me.lbOffsetDate = New System.Windows.Forms.Label()
        Me.lbUseFileDate = New System.Windows.Forms.Label()
        Me.lbSelectNew = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbNewTakenDate = New System.Windows.Forms.Label()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.sbarStripTDSet = New System.Windows.Forms.StatusStrip()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.picSelectNew = New System.Windows.Forms.PictureBox()
        Me.picTakenDateHelp = New System.Windows.Forms.PictureBox()
        Me.picUseFileDate = New System.Windows.Forms.PictureBox()
        Me.picOffsetDate = New System.Windows.Forms.PictureBox()
        Me.lbCurrentTakenDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbCurrentFDate = New System.Windows.Forms.Label()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelectNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTakenDateHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseFileDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOffsetDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpicCameraTime
        '
        Me.dtpicCameraTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpicCameraTime.Location = New System.Drawing.Point(301, 45)
        Me.dtpicCameraTime.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.dtpicCameraTime.Name = "dtpicCameraTime"
        Me.dtpicCameraTime.ShowUpDown = True
        Me.dtpicCameraTime.Size = New System.Drawing.Size(110, 22)
        Me.dtpicCameraTime.TabIndex = 3
        '
        'dtpicCameraDate
        '
        Me.dtpicCameraDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpicCameraDate.Location = New System.Drawing.Point(188, 45)
        Me.dtpicCameraDate.Name = "dtpicCameraDate"
        Me.dtpicCameraDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpicCameraDate.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(205, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 95
        Me.Label19.Text = "Days"
        '
        'cmbDays
        '
        Me.cmbDays.DropDownHeight = 262
        Me.cmbDays.FormattingEnabled = True
        Me.cmbDays.IntegralHeight = False
        Me.cmbDays.Location = New System.Drawing.Point(208, 125)
        Me.cmbDays.Name = "cmbDays"
        Me.cmbDays.Size = New System.Drawing.Size(47, 21)
        Me.cmbDays.TabIndex = 94
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(362, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 101
        Me.Label20.Text = "Seconds"
        '
        'cmbHours
        '
        Me.cmbHours.DropDownHeight = 262
        Me.cmbHours.DropDownWidth = 40
        Me.cmbHours.FormattingEnabled = True
        Me.cmbHours.IntegralHeight = False
        Me.cmbHours.Location = New System.Drawing.Point(265, 125)
        Me.cmbHours.Name = "cmbHours"
        Me.cmbHours.Size = New System.Drawing.Size(40, 21)
        Me.cmbHours.TabIndex = 96
        '
        'cmbSeconds
        '
        Me.cmbSeconds.DropDownHeight = 262
        Me.cmbSeconds.FormattingEnabled = True
        Me.cmbSeconds.IntegralHeight = False
        Me.cmbSeconds.Location = New System.Drawing.Point(365, 125)
        Me.cmbSeconds.Name = "cmbSeconds"
        Me.cmbSeconds.Size = New System.Drawing.Size(40, 21)
        Me.cmbSeconds.TabIndex = 100
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(262, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 97
        Me.Label21.Text = "Hours"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Location = New System.Drawing.Point(312, 107)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 99
        Me.Label22.Text = "Minutes"
        '
        'cmbMinutes
        '
        Me.cmbMinutes.DropDownHeight = 262
        Me.cmbMinutes.DropDownWidth = 40
        Me.cmbMinutes.FormattingEnabled = True
        Me.cmbMinutes.IntegralHeight = False
        Me.cmbMinutes.Location = New System.Drawing.Point(315, 125)
        Me.cmbMinutes.Name = "cmbMinutes"
        Me.cmbMinutes.Size = New System.Drawing.Size(40, 21)
        Me.cmbMinutes.TabIndex = 98
        '
        'lbOffsetDate
        '
        Me.lbOffsetDate.BackColor = System.Drawing.Color.Transparent
        Me.lbOffsetDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOffsetDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbOffsetDate.Location = New System.Drawing.Point(42, 106)
        Me.lbOffsetDate.Name = "lbOffsetDate"
        Me.lbOffsetDate.Size = New System.Drawing.Size(154, 45)
        Me.lbOffsetDate.TabIndex = 93
        Me.lbOffsetDate.Text = "Adjust Current By:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Select negative numbers to subtract values)"
        '
        'lbUseFileDate
        '
        Me.lbUseFileDate.BackColor = System.Drawing.Color.Transparent
        Me.lbUseFileDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseFileDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseFileDate.Location = New System.Drawing.Point(43, 78)
        Me.lbUseFileDate.Name = "lbUseFileDate"
        Me.lbUseFileDate.Size = New System.Drawing.Size(220, 15)
        Me.lbUseFileDate.TabIndex = 92
        Me.lbUseFileDate.Text = "Use File Date (Last Modified or Created)"
        '
        'lbSelectNew
        '
        Me.lbSelectNew.BackColor = System.Drawing.Color.Transparent
        Me.lbSelectNew.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSelectNew.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSelectNew.Location = New System.Drawing.Point(43, 49)
        Me.lbSelectNew.Name = "lbSelectNew"
        Me.lbSelectNew.Size = New System.Drawing.Size(107, 15)
        Me.lbSelectNew.TabIndex = 104
        Me.lbSelectNew.Text = "Select New Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(21, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 17)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Change Taken Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNewTakenDate
        '
        Me.lbNewTakenDate.AutoSize = True
        Me.lbNewTakenDate.BackColor = System.Drawing.Color.Transparent
        Me.lbNewTakenDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNewTakenDate.ForeColor = System.Drawing.Color.Red
        Me.lbNewTakenDate.Location = New System.Drawing.Point(189, 173)
        Me.lbNewTakenDate.Name = "lbNewTakenDate"
        Me.lbNewTakenDate.Size = New System.Drawing.Size(133, 17)
        Me.lbNewTakenDate.TabIndex = 107
        Me.lbNewTakenDate.Text = "01/15/2013 10:54 PM"
        Me.lbNewTakenDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.Black
        Me.lbDragBar.Location = New System.Drawing.Point(2, 5)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(442, 25)
        Me.lbDragBar.TabIndex = 117
        Me.lbDragBar.Text = "Taken Date Wizard"
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(414, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 115
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(36, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 116
        Me.picLogo.TabStop = False
        '
        'sbarStripTDSet
        '
        Me.sbarStripTDSet.BackgroundImage = My.Resources.sbarBack
        Me.sbarStripTDSet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripTDSet.Location = New System.Drawing.Point(0, 214)
        Me.sbarStripTDSet.Name = "sbarStripTDSet"
        Me.sbarStripTDSet.Size = New System.Drawing.Size(446, 22)
        Me.sbarStripTDSet.TabIndex = 110
        Me.sbarStripTDSet.Text = "StatusStrip1"
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(377, 162)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(28, 28)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 109
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(341, 162)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(28, 28)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 108
        Me.picSave.TabStop = False
        '
        'picSelectNew
        '
        Me.picSelectNew.BackColor = System.Drawing.Color.Transparent
        Me.picSelectNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSelectNew.Image = My.Resources.optButtonUnChecked
        Me.picSelectNew.Location = New System.Drawing.Point(23, 47)
        Me.picSelectNew.Name = "picSelectNew"
        Me.picSelectNew.Size = New System.Drawing.Size(18, 18)
        Me.picSelectNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelectNew.TabIndex = 103
        Me.picSelectNew.TabStop = False
        '
        'picTakenDateHelp
        '
        Me.picTakenDateHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTakenDateHelp.Image = My.Resources.btnHelp19
        Me.picTakenDateHelp.Location = New System.Drawing.Point(23, 129)
        Me.picTakenDateHelp.Name = "picTakenDateHelp"
        Me.picTakenDateHelp.Size = New System.Drawing.Size(19, 19)
        Me.picTakenDateHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTakenDateHelp.TabIndex = 102
        Me.picTakenDateHelp.TabStop = False
        '
        'picUseFileDate
        '
        Me.picUseFileDate.BackColor = System.Drawing.Color.Transparent
        Me.picUseFileDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseFileDate.Image = My.Resources.optButtonUnChecked
        Me.picUseFileDate.Location = New System.Drawing.Point(24, 76)
        Me.picUseFileDate.Name = "picUseFileDate"
        Me.picUseFileDate.Size = New System.Drawing.Size(18, 18)
        Me.picUseFileDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseFileDate.TabIndex = 90
        Me.picUseFileDate.TabStop = False
        '
        'picOffsetDate
        '
        Me.picOffsetDate.BackColor = System.Drawing.Color.Transparent
        Me.picOffsetDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOffsetDate.Image = My.Resources.optButtonUnChecked
        Me.picOffsetDate.Location = New System.Drawing.Point(23, 105)
        Me.picOffsetDate.Name = "picOffsetDate"
        Me.picOffsetDate.Size = New System.Drawing.Size(18, 18)
        Me.picOffsetDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOffsetDate.TabIndex = 91
        Me.picOffsetDate.TabStop = False
        '
        'lbCurrentTakenDate
        '
        Me.lbCurrentTakenDate.AutoSize = True
        Me.lbCurrentTakenDate.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentTakenDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCurrentTakenDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbCurrentTakenDate.Location = New System.Drawing.Point(21, 173)
        Me.lbCurrentTakenDate.Name = "lbCurrentTakenDate"
        Me.lbCurrentTakenDate.Size = New System.Drawing.Size(133, 17)
        Me.lbCurrentTakenDate.TabIndex = 118
        Me.lbCurrentTakenDate.Text = "01/15/2013 10:54 PM"
        Me.lbCurrentTakenDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(160, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 17)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "To"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCurrentFDate
        '
        Me.lbCurrentFDate.AutoSize = True
        Me.lbCurrentFDate.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentFDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCurrentFDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lbCurrentFDate.Location = New System.Drawing.Point(267, 77)
        Me.lbCurrentFDate.Name = "lbCurrentFDate"
        Me.lbCurrentFDate.Size = New System.Drawing.Size(141, 17)
        Me.lbCurrentFDate.TabIndex = 120
        Me.lbCurrentFDate.Text = "(01/15/2013 10:54 PM)"
        Me.lbCurrentFDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fTakenDateSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(446, 236)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbCurrentFDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbCurrentTakenDate)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.sbarStripTDSet)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.lbNewTakenDate)
        Me.Controls.Add(Me.lbSelectNew)
        Me.Controls.Add(Me.picSelectNew)
        Me.Controls.Add(Me.picTakenDateHelp)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmbDays)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cmbHours)
        Me.Controls.Add(Me.cmbSeconds)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbMinutes)
        Me.Controls.Add(Me.lbOffsetDate)
        Me.Controls.Add(Me.lbUseFileDate)
        Me.Controls.Add(Me.picUseFileDate)
        Me.Controls.Add(Me.picOffsetDate)
        Me.Controls.Add(Me.dtpicCameraTime)
        Me.Controls.Add(Me.dtpicCameraDate)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fTakenDateSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Date Taken Update Wizard"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelectNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTakenDateHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseFileDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOffsetDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpicCameraTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpicCameraDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents picTakenDateHelp As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbDays As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbHours As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeconds As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents lbOffsetDate As System.Windows.Forms.Label
    Friend WithEvents lbUseFileDate As System.Windows.Forms.Label
    Friend WithEvents picUseFileDate As System.Windows.Forms.PictureBox
    Friend WithEvents picOffsetDate As System.Windows.Forms.PictureBox
    Friend WithEvents picSelectNew As System.Windows.Forms.PictureBox
    Friend WithEvents lbSelectNew As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbNewTakenDate As System.Windows.Forms.Label
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents sbarStripTDSet As System.Windows.Forms.StatusStrip
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents lbCurrentTakenDate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbCurrentFDate As System.Windows.Forms.Label
End Class
