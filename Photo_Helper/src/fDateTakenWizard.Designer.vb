<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDateTakenWizard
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
        Me.dtpicNewDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpicNewTime = New System.Windows.Forms.DateTimePicker()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.optEnterDate = New System.Windows.Forms.RadioButton()
        Me.optAddTime = New System.Windows.Forms.RadioButton()
        Me.txEnteredDate = New System.Windows.Forms.TextBox()
        Me.cmbDays = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optSubtractTime = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbHours = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSeconds = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbMinutes = New System.Windows.Forms.ComboBox()
        Me.panAddSubtract = New System.Windows.Forms.Panel()
        Me.panEnterNew = New System.Windows.Forms.Panel()
        Me.panStatBar = New System.Windows.Forms.Panel()
        Me.sbarExMsg = New System.Windows.Forms.Label()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAddSubtract.SuspendLayout()
        Me.panEnterNew.SuspendLayout()
        Me.panStatBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpicNewDate
        '
        Me.dtpicNewDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpicNewDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpicNewDate.Location = New System.Drawing.Point(187, 5)
        Me.dtpicNewDate.Name = "dtpicNewDate"
        Me.dtpicNewDate.Size = New System.Drawing.Size(163, 25)
        Me.dtpicNewDate.TabIndex = 0
        '
        'dtpicNewTime
        '
        Me.dtpicNewTime.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpicNewTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpicNewTime.Location = New System.Drawing.Point(356, 5)
        Me.dtpicNewTime.Name = "dtpicNewTime"
        Me.dtpicNewTime.ShowUpDown = True
        Me.dtpicNewTime.Size = New System.Drawing.Size(97, 25)
        Me.dtpicNewTime.TabIndex = 1
        Me.dtpicNewTime.Value = New Date(2012, 7, 16, 12, 26, 0, 0)
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.OrangeRed
        Me.cmdCancel.Image = Global.Photo_Helper.My.Resources.Resources.CancelSquare40Shadow
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(59, 140)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(162, 50)
        Me.cmdCancel.TabIndex = 66
        Me.cmdCancel.Text = "    C A N C E L"
        Me.cmdCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdContinue
        '
        Me.cmdContinue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdContinue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.ForeColor = System.Drawing.Color.ForestGreen
        Me.cmdContinue.Image = Global.Photo_Helper.My.Resources.Resources.OKSquare40Shadow
        Me.cmdContinue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdContinue.Location = New System.Drawing.Point(245, 140)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(162, 50)
        Me.cmdContinue.TabIndex = 65
        Me.cmdContinue.Text = "C O N T I N U E"
        Me.cmdContinue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdContinue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picLogo.Image = Global.Photo_Helper.My.Resources.Resources.cylaZaLogo
        Me.picLogo.Location = New System.Drawing.Point(8, 9)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(65, 30)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 64
        Me.picLogo.TabStop = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picExit.Image = Global.Photo_Helper.My.Resources.Resources.CloseButtonSM
        Me.picExit.Location = New System.Drawing.Point(423, 5)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(38, 34)
        Me.picExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExit.TabIndex = 62
        Me.picExit.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.Navy
        Me.lbDragBar.Location = New System.Drawing.Point(8, 9)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(453, 30)
        Me.lbDragBar.TabIndex = 63
        Me.lbDragBar.Text = "MESSAGE - "
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optEnterDate
        '
        Me.optEnterDate.AutoSize = True
        Me.optEnterDate.BackColor = System.Drawing.Color.Transparent
        Me.optEnterDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEnterDate.ForeColor = System.Drawing.Color.SteelBlue
        Me.optEnterDate.Location = New System.Drawing.Point(19, 53)
        Me.optEnterDate.Name = "optEnterDate"
        Me.optEnterDate.Size = New System.Drawing.Size(144, 19)
        Me.optEnterDate.TabIndex = 68
        Me.optEnterDate.Text = "Select New Date/Time"
        Me.optEnterDate.UseVisualStyleBackColor = False
        '
        'optAddTime
        '
        Me.optAddTime.AutoSize = True
        Me.optAddTime.BackColor = System.Drawing.Color.Transparent
        Me.optAddTime.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAddTime.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAddTime.Location = New System.Drawing.Point(191, 53)
        Me.optAddTime.Name = "optAddTime"
        Me.optAddTime.Size = New System.Drawing.Size(47, 19)
        Me.optAddTime.TabIndex = 69
        Me.optAddTime.Text = "Add"
        Me.optAddTime.UseVisualStyleBackColor = False
        '
        'txEnteredDate
        '
        Me.txEnteredDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txEnteredDate.Location = New System.Drawing.Point(187, 5)
        Me.txEnteredDate.Name = "txEnteredDate"
        Me.txEnteredDate.Size = New System.Drawing.Size(128, 25)
        Me.txEnteredDate.TabIndex = 70
        '
        'cmbDays
        '
        Me.cmbDays.FormattingEnabled = True
        Me.cmbDays.Location = New System.Drawing.Point(59, 7)
        Me.cmbDays.Name = "cmbDays"
        Me.cmbDays.Size = New System.Drawing.Size(50, 21)
        Me.cmbDays.TabIndex = 71
        Me.cmbDays.Text = "1000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Please Enter New Date and Time:"
        '
        'optSubtractTime
        '
        Me.optSubtractTime.AutoSize = True
        Me.optSubtractTime.BackColor = System.Drawing.Color.Transparent
        Me.optSubtractTime.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSubtractTime.ForeColor = System.Drawing.Color.SteelBlue
        Me.optSubtractTime.Location = New System.Drawing.Point(244, 53)
        Me.optSubtractTime.Name = "optSubtractTime"
        Me.optSubtractTime.Size = New System.Drawing.Size(203, 19)
        Me.optSubtractTime.TabIndex = 73
        Me.optSubtractTime.Text = "Subtract From Current Date/Time"
        Me.optSubtractTime.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(19, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Days:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(115, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Hours:"
        '
        'cmbHours
        '
        Me.cmbHours.FormattingEnabled = True
        Me.cmbHours.Location = New System.Drawing.Point(162, 7)
        Me.cmbHours.Name = "cmbHours"
        Me.cmbHours.Size = New System.Drawing.Size(50, 21)
        Me.cmbHours.TabIndex = 75
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(332, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Seconds:"
        '
        'cmbSeconds
        '
        Me.cmbSeconds.FormattingEnabled = True
        Me.cmbSeconds.Location = New System.Drawing.Point(391, 7)
        Me.cmbSeconds.Name = "cmbSeconds"
        Me.cmbSeconds.Size = New System.Drawing.Size(50, 21)
        Me.cmbSeconds.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(218, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Minutes:"
        '
        'cmbMinutes
        '
        Me.cmbMinutes.FormattingEnabled = True
        Me.cmbMinutes.Location = New System.Drawing.Point(276, 7)
        Me.cmbMinutes.Name = "cmbMinutes"
        Me.cmbMinutes.Size = New System.Drawing.Size(50, 21)
        Me.cmbMinutes.TabIndex = 77
        '
        'panAddSubtract
        '
        Me.panAddSubtract.BackColor = System.Drawing.Color.Transparent
        Me.panAddSubtract.Controls.Add(Me.Label2)
        Me.panAddSubtract.Controls.Add(Me.cmbDays)
        Me.panAddSubtract.Controls.Add(Me.Label4)
        Me.panAddSubtract.Controls.Add(Me.cmbHours)
        Me.panAddSubtract.Controls.Add(Me.cmbSeconds)
        Me.panAddSubtract.Controls.Add(Me.Label3)
        Me.panAddSubtract.Controls.Add(Me.Label5)
        Me.panAddSubtract.Controls.Add(Me.cmbMinutes)
        Me.panAddSubtract.Location = New System.Drawing.Point(3, 78)
        Me.panAddSubtract.Name = "panAddSubtract"
        Me.panAddSubtract.Size = New System.Drawing.Size(460, 34)
        Me.panAddSubtract.TabIndex = 81
        Me.panAddSubtract.Visible = False
        '
        'panEnterNew
        '
        Me.panEnterNew.BackColor = System.Drawing.Color.Transparent
        Me.panEnterNew.Controls.Add(Me.txEnteredDate)
        Me.panEnterNew.Controls.Add(Me.dtpicNewDate)
        Me.panEnterNew.Controls.Add(Me.dtpicNewTime)
        Me.panEnterNew.Controls.Add(Me.Label1)
        Me.panEnterNew.Location = New System.Drawing.Point(3, 78)
        Me.panEnterNew.Name = "panEnterNew"
        Me.panEnterNew.Size = New System.Drawing.Size(460, 34)
        Me.panEnterNew.TabIndex = 82
        '
        'panStatBar
        '
        Me.panStatBar.BackColor = System.Drawing.Color.Transparent
        Me.panStatBar.BackgroundImage = Global.Photo_Helper.My.Resources.Resources.Glossy_Black
        Me.panStatBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panStatBar.Controls.Add(Me.sbarExMsg)
        Me.panStatBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panStatBar.Location = New System.Drawing.Point(0, 204)
        Me.panStatBar.Name = "panStatBar"
        Me.panStatBar.Size = New System.Drawing.Size(466, 20)
        Me.panStatBar.TabIndex = 83
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BackColor = System.Drawing.Color.Transparent
        Me.sbarExMsg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.sbarExMsg.Location = New System.Drawing.Point(6, 2)
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(455, 15)
        Me.sbarExMsg.TabIndex = 63
        '
        'fDateTakenWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.Photo_Helper.My.Resources.Resources.Brushed466x224Border
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(466, 224)
        Me.Controls.Add(Me.panStatBar)
        Me.Controls.Add(Me.optSubtractTime)
        Me.Controls.Add(Me.optAddTime)
        Me.Controls.Add(Me.optEnterDate)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.panEnterNew)
        Me.Controls.Add(Me.panAddSubtract)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fDateTakenWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fDateTakenWizard"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAddSubtract.ResumeLayout(False)
        Me.panAddSubtract.PerformLayout()
        Me.panEnterNew.ResumeLayout(False)
        Me.panEnterNew.PerformLayout()
        Me.panStatBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpicNewDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpicNewTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents optEnterDate As System.Windows.Forms.RadioButton
    Friend WithEvents optAddTime As System.Windows.Forms.RadioButton
    Friend WithEvents txEnteredDate As TextBox
    Friend WithEvents cmbDays As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents optSubtractTime As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbHours As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbSeconds As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbMinutes As ComboBox
    Friend WithEvents panAddSubtract As Panel
    Friend WithEvents panEnterNew As Panel
    Friend WithEvents panStatBar As Panel
    Friend WithEvents sbarExMsg As Label
End Class
