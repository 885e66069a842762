<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTitle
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.panStatBar = New System.Windows.Forms.Panel()
        Me.sbarExMsg = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txTitleBase = New System.Windows.Forms.TextBox()
        Me.chYear = New System.Windows.Forms.CheckBox()
        Me.chMonth = New System.Windows.Forms.CheckBox()
        Me.chFullDate = New System.Windows.Forms.CheckBox()
        Me.chAddNumber = New System.Windows.Forms.CheckBox()
        Me.txStartWith = New System.Windows.Forms.TextBox()
        Me.txTrailer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txDescription = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chDay = New System.Windows.Forms.CheckBox()
        Me.chUseCurrentTitle = New System.Windows.Forms.CheckBox()
        Me.lbTitlePreview = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panStatBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.OrangeRed
        Me.cmdCancel.Image = My.Resources.Resources.CancelSquare40Shadow
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(160, 224)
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
        Me.cmdContinue.Image = My.Resources.Resources.OKSquare40Shadow
        Me.cmdContinue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdContinue.Location = New System.Drawing.Point(346, 224)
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
        Me.picLogo.Image = My.Resources.Resources.cylaZaLogo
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
        Me.picExit.Image = My.Resources.Resources.CloseButtonSM
        Me.picExit.Location = New System.Drawing.Point(619, 4)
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
        Me.lbDragBar.Location = New System.Drawing.Point(4, 9)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(654, 30)
        Me.lbDragBar.TabIndex = 63
        Me.lbDragBar.Text = "MESSAGE - "
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panStatBar
        '
        Me.panStatBar.BackColor = System.Drawing.Color.Transparent
        Me.panStatBar.BackgroundImage = My.Resources.Resources.Glossy_Black
        Me.panStatBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panStatBar.Controls.Add(Me.sbarExMsg)
        Me.panStatBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panStatBar.Location = New System.Drawing.Point(0, 280)
        Me.panStatBar.Name = "panStatBar"
        Me.panStatBar.Size = New System.Drawing.Size(662, 20)
        Me.panStatBar.TabIndex = 83
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BackColor = System.Drawing.Color.Transparent
        Me.sbarExMsg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.sbarExMsg.Location = New System.Drawing.Point(6, 2)
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(619, 15)
        Me.sbarExMsg.TabIndex = 63
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(7, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(334, 13)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Title Base  (Enter your title base, for a trailer use options above.)"
        '
        'txTitleBase
        '
        Me.txTitleBase.Location = New System.Drawing.Point(10, 120)
        Me.txTitleBase.Name = "txTitleBase"
        Me.txTitleBase.Size = New System.Drawing.Size(464, 22)
        Me.txTitleBase.TabIndex = 85
        '
        'chYear
        '
        Me.chYear.AutoSize = True
        Me.chYear.BackColor = System.Drawing.Color.Transparent
        Me.chYear.Location = New System.Drawing.Point(79, 79)
        Me.chYear.Name = "chYear"
        Me.chYear.Size = New System.Drawing.Size(47, 17)
        Me.chYear.TabIndex = 86
        Me.chYear.Text = "Year"
        Me.chYear.UseVisualStyleBackColor = False
        '
        'chMonth
        '
        Me.chMonth.AutoSize = True
        Me.chMonth.BackColor = System.Drawing.Color.Transparent
        Me.chMonth.Location = New System.Drawing.Point(132, 79)
        Me.chMonth.Name = "chMonth"
        Me.chMonth.Size = New System.Drawing.Size(61, 17)
        Me.chMonth.TabIndex = 87
        Me.chMonth.Text = "Month"
        Me.chMonth.UseVisualStyleBackColor = False
        '
        'chFullDate
        '
        Me.chFullDate.AutoSize = True
        Me.chFullDate.BackColor = System.Drawing.Color.Transparent
        Me.chFullDate.Location = New System.Drawing.Point(250, 79)
        Me.chFullDate.Name = "chFullDate"
        Me.chFullDate.Size = New System.Drawing.Size(72, 17)
        Me.chFullDate.TabIndex = 88
        Me.chFullDate.Text = "Full Date"
        Me.chFullDate.UseVisualStyleBackColor = False
        '
        'chAddNumber
        '
        Me.chAddNumber.AutoSize = True
        Me.chAddNumber.BackColor = System.Drawing.Color.Transparent
        Me.chAddNumber.Location = New System.Drawing.Point(385, 81)
        Me.chAddNumber.Name = "chAddNumber"
        Me.chAddNumber.Size = New System.Drawing.Size(194, 17)
        Me.chAddNumber.TabIndex = 89
        Me.chAddNumber.Text = "Add Picture Number - Start With:"
        Me.chAddNumber.UseVisualStyleBackColor = False
        '
        'txStartWith
        '
        Me.txStartWith.Location = New System.Drawing.Point(585, 77)
        Me.txStartWith.Name = "txStartWith"
        Me.txStartWith.Size = New System.Drawing.Size(67, 22)
        Me.txStartWith.TabIndex = 90
        '
        'txTrailer
        '
        Me.txTrailer.Location = New System.Drawing.Point(480, 120)
        Me.txTrailer.Name = "txTrailer"
        Me.txTrailer.ReadOnly = True
        Me.txTrailer.Size = New System.Drawing.Size(172, 22)
        Me.txTrailer.TabIndex = 92
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(478, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 13)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Title Trailer   (Read-Only)"
        '
        'txDescription
        '
        Me.txDescription.Location = New System.Drawing.Point(10, 172)
        Me.txDescription.Multiline = True
        Me.txDescription.Name = "txDescription"
        Me.txDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txDescription.Size = New System.Drawing.Size(642, 45)
        Me.txDescription.TabIndex = 94
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(7, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "Photo Description"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(9, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Use Picture"
        '
        'chDay
        '
        Me.chDay.AutoSize = True
        Me.chDay.BackColor = System.Drawing.Color.Transparent
        Me.chDay.Location = New System.Drawing.Point(199, 79)
        Me.chDay.Name = "chDay"
        Me.chDay.Size = New System.Drawing.Size(45, 17)
        Me.chDay.TabIndex = 96
        Me.chDay.Text = "Day"
        Me.chDay.UseVisualStyleBackColor = False
        '
        'chUseCurrentTitle
        '
        Me.chUseCurrentTitle.AutoSize = True
        Me.chUseCurrentTitle.BackColor = System.Drawing.Color.Transparent
        Me.chUseCurrentTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUseCurrentTitle.ForeColor = System.Drawing.Color.OrangeRed
        Me.chUseCurrentTitle.Location = New System.Drawing.Point(12, 52)
        Me.chUseCurrentTitle.Name = "chUseCurrentTitle"
        Me.chUseCurrentTitle.Size = New System.Drawing.Size(128, 21)
        Me.chUseCurrentTitle.TabIndex = 97
        Me.chUseCurrentTitle.Text = "Use Current Title"
        Me.chUseCurrentTitle.UseVisualStyleBackColor = False
        '
        'lbTitlePreview
        '
        Me.lbTitlePreview.BackColor = System.Drawing.Color.Transparent
        Me.lbTitlePreview.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitlePreview.ForeColor = System.Drawing.Color.DimGray
        Me.lbTitlePreview.Location = New System.Drawing.Point(146, 56)
        Me.lbTitlePreview.Name = "lbTitlePreview"
        Me.lbTitlePreview.Size = New System.Drawing.Size(506, 13)
        Me.lbTitlePreview.TabIndex = 98
        '
        'fTitle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Brushed662x300
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(662, 300)
        Me.Controls.Add(Me.lbTitlePreview)
        Me.Controls.Add(Me.chUseCurrentTitle)
        Me.Controls.Add(Me.chDay)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txDescription)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txTrailer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txStartWith)
        Me.Controls.Add(Me.chAddNumber)
        Me.Controls.Add(Me.chFullDate)
        Me.Controls.Add(Me.chMonth)
        Me.Controls.Add(Me.chYear)
        Me.Controls.Add(Me.txTitleBase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panStatBar)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lbDragBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fTitle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Title And Description"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panStatBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents panStatBar As System.Windows.Forms.Panel
    Friend WithEvents sbarExMsg As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txTitleBase As System.Windows.Forms.TextBox
    Friend WithEvents chYear As System.Windows.Forms.CheckBox
    Friend WithEvents chMonth As System.Windows.Forms.CheckBox
    Friend WithEvents chFullDate As System.Windows.Forms.CheckBox
    Friend WithEvents chAddNumber As System.Windows.Forms.CheckBox
    Friend WithEvents txStartWith As System.Windows.Forms.TextBox
    Friend WithEvents txTrailer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chDay As System.Windows.Forms.CheckBox
    Friend WithEvents chUseCurrentTitle As System.Windows.Forms.CheckBox
    Friend WithEvents lbTitlePreview As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
