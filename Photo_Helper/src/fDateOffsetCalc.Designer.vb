<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDateOffsetCalc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fDateOffsetCalc))
        Me.dtpicCameraDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpicCameraTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpicNowTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpicNowDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txHours = New System.Windows.Forms.TextBox()
        Me.txMinutes = New System.Windows.Forms.TextBox()
        Me.txSeconds = New System.Windows.Forms.TextBox()
        Me.txDays = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.lbDateCalculatorHelp = New System.Windows.Forms.Label()
        Me.sbarStripDateCalc = New System.Windows.Forms.StatusStrip()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpicCameraDate
        '
        Me.dtpicCameraDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpicCameraDate.Location = New System.Drawing.Point(21, 179)
        Me.dtpicCameraDate.Name = "dtpicCameraDate"
        Me.dtpicCameraDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpicCameraDate.TabIndex = 0
        '
        'dtpicCameraTime
        '
        Me.dtpicCameraTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpicCameraTime.Location = New System.Drawing.Point(134, 179)
        Me.dtpicCameraTime.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.dtpicCameraTime.Name = "dtpicCameraTime"
        Me.dtpicCameraTime.ShowUpDown = True
        Me.dtpicCameraTime.Size = New System.Drawing.Size(110, 22)
        Me.dtpicCameraTime.TabIndex = 1
        '
        'dtpicNowTime
        '
        Me.dtpicNowTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpicNowTime.Location = New System.Drawing.Point(417, 179)
        Me.dtpicNowTime.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.dtpicNowTime.Name = "dtpicNowTime"
        Me.dtpicNowTime.ShowUpDown = True
        Me.dtpicNowTime.Size = New System.Drawing.Size(110, 22)
        Me.dtpicNowTime.TabIndex = 3
        '
        'dtpicNowDate
        '
        Me.dtpicNowDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpicNowDate.Location = New System.Drawing.Point(304, 179)
        Me.dtpicNowDate.Name = "dtpicNowDate"
        Me.dtpicNowDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpicNowDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label1.Location = New System.Drawing.Point(258, 185)
        Me.Label1.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "AND"
        '
        'txHours
        '
        Me.txHours.BackColor = System.Drawing.Color.White
        Me.txHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txHours.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHours.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txHours.Location = New System.Drawing.Point(239, 226)
        Me.txHours.Name = "txHours"
        Me.txHours.ReadOnly = True
        Me.txHours.Size = New System.Drawing.Size(80, 15)
        Me.txHours.TabIndex = 5
        Me.txHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txMinutes
        '
        Me.txMinutes.BackColor = System.Drawing.Color.White
        Me.txMinutes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txMinutes.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMinutes.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txMinutes.Location = New System.Drawing.Point(325, 226)
        Me.txMinutes.Name = "txMinutes"
        Me.txMinutes.ReadOnly = True
        Me.txMinutes.Size = New System.Drawing.Size(80, 15)
        Me.txMinutes.TabIndex = 6
        Me.txMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txSeconds
        '
        Me.txSeconds.BackColor = System.Drawing.Color.White
        Me.txSeconds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txSeconds.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSeconds.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txSeconds.Location = New System.Drawing.Point(411, 226)
        Me.txSeconds.Name = "txSeconds"
        Me.txSeconds.ReadOnly = True
        Me.txSeconds.Size = New System.Drawing.Size(80, 15)
        Me.txSeconds.TabIndex = 7
        Me.txSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txDays
        '
        Me.txDays.BackColor = System.Drawing.Color.White
        Me.txDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txDays.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDays.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txDays.Location = New System.Drawing.Point(154, 226)
        Me.txDays.Margin = New System.Windows.Forms.Padding(2)
        Me.txDays.Name = "txDays"
        Me.txDays.ReadOnly = True
        Me.txDays.Size = New System.Drawing.Size(80, 15)
        Me.txDays.TabIndex = 8
        Me.txDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label19.Location = New System.Drawing.Point(151, 208)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 81
        Me.Label19.Text = "Days"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label20.Location = New System.Drawing.Point(408, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 84
        Me.Label20.Text = "Seconds"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label21.Location = New System.Drawing.Point(236, 208)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 82
        Me.Label21.Text = "Hours"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label22.Location = New System.Drawing.Point(322, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 83
        Me.Label22.Text = "Minutes"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(12, 226)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(135, 15)
        Me.Label31.TabIndex = 85
        Me.Label31.Text = "Use Calculated Values: "
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(515, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 86
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(38, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 87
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
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(546, 30)
        Me.lbDragBar.TabIndex = 88
        Me.lbDragBar.Text = "                           Digital Photo Manager by Northwind Imaging Co.  "
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(499, 215)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(28, 28)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 89
        Me.picSave.TabStop = False
        '
        'lbDateCalculatorHelp
        '
        Me.lbDateCalculatorHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbDateCalculatorHelp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDateCalculatorHelp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbDateCalculatorHelp.Location = New System.Drawing.Point(15, 46)
        Me.lbDateCalculatorHelp.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.lbDateCalculatorHelp.Name = "lbDateCalculatorHelp"
        Me.lbDateCalculatorHelp.Size = New System.Drawing.Size(516, 110)
        Me.lbDateCalculatorHelp.TabIndex = 90
        Me.lbDateCalculatorHelp.Text = resources.GetString("lbDateCalculatorHelp.Text")
        Me.lbDateCalculatorHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sbarStripDateCalc
        '
        Me.sbarStripDateCalc.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStripDateCalc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripDateCalc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarStripDateCalc.Location = New System.Drawing.Point(0, 258)
        Me.sbarStripDateCalc.Name = "sbarStripDateCalc"
        Me.sbarStripDateCalc.Size = New System.Drawing.Size(550, 22)
        Me.sbarStripDateCalc.TabIndex = 91
        Me.sbarStripDateCalc.Text = "StatusStrip1"
        '
        'fDateOffsetCalc
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(550, 280)
        Me.Controls.Add(Me.sbarStripDateCalc)
        Me.Controls.Add(Me.lbDateCalculatorHelp)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txDays)
        Me.Controls.Add(Me.txSeconds)
        Me.Controls.Add(Me.txMinutes)
        Me.Controls.Add(Me.txHours)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpicNowTime)
        Me.Controls.Add(Me.dtpicNowDate)
        Me.Controls.Add(Me.dtpicCameraTime)
        Me.Controls.Add(Me.dtpicCameraDate)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fDateOffsetCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fDateOffsetCalc"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpicCameraDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpicCameraTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpicNowTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpicNowDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txHours As System.Windows.Forms.TextBox
    Friend WithEvents txMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txDays As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents lbDateCalculatorHelp As System.Windows.Forms.Label
    Friend WithEvents sbarStripDateCalc As System.Windows.Forms.StatusStrip
End Class
