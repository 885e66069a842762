<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fExifEdit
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
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbPropName = New System.Windows.Forms.Label()
        Me.lbPropValue = New System.Windows.Forms.Label()
        Me.lbMsg = New System.Windows.Forms.Label()
        Me.panText = New System.Windows.Forms.Panel()
        Me.lbTextHint = New System.Windows.Forms.Label()
        Me.txText = New System.Windows.Forms.TextBox()
        Me.panValue = New System.Windows.Forms.Panel()
        Me.lbValueHint = New System.Windows.Forms.Label()
        Me.txValue = New System.Windows.Forms.TextBox()
        Me.panRational = New System.Windows.Forms.Panel()
        Me.lbRationalHint = New System.Windows.Forms.Label()
        Me.txRational = New System.Windows.Forms.TextBox()
        Me.panBytes = New System.Windows.Forms.Panel()
        Me.lbBytesHint = New System.Windows.Forms.Label()
        Me.txBytes = New System.Windows.Forms.TextBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSaveT = New System.Windows.Forms.PictureBox()
        Me.picSaveSV = New System.Windows.Forms.PictureBox()
        Me.picSaveR = New System.Windows.Forms.PictureBox()
        Me.picSave8B = New System.Windows.Forms.PictureBox()
        Me.panText.SuspendLayout()
        Me.panValue.SuspendLayout()
        Me.panRational.SuspendLayout()
        Me.panBytes.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaveT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaveSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaveR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave8B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(3, 4)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 2)
        Me.lbDragBar.Size = New System.Drawing.Size(420, 29)
        Me.lbDragBar.TabIndex = 20
        Me.lbDragBar.Text = "Edit EXIF Property"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPropName
        '
        Me.lbPropName.AutoEllipsis = True
        Me.lbPropName.BackColor = System.Drawing.Color.Transparent
        Me.lbPropName.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPropName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbPropName.Location = New System.Drawing.Point(16, 42)
        Me.lbPropName.Name = "lbPropName"
        Me.lbPropName.Size = New System.Drawing.Size(434, 20)
        Me.lbPropName.TabIndex = 21
        Me.lbPropName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPropValue
        '
        Me.lbPropValue.AutoEllipsis = True
        Me.lbPropValue.BackColor = System.Drawing.Color.Transparent
        Me.lbPropValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPropValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbPropValue.Location = New System.Drawing.Point(16, 64)
        Me.lbPropValue.Name = "lbPropValue"
        Me.lbPropValue.Size = New System.Drawing.Size(434, 20)
        Me.lbPropValue.TabIndex = 22
        Me.lbPropValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panText
        '
        Me.panText.BackColor = System.Drawing.Color.Transparent
        Me.panText.Controls.Add(Me.lbTextHint)
        Me.panText.Controls.Add(Me.txText)
        Me.panText.Controls.Add(Me.picSaveT)
        Me.panText.Location = New System.Drawing.Point(10, 90)
        Me.panText.Name = "panText"
        Me.panText.Size = New System.Drawing.Size(385, 60)
        Me.panText.TabIndex = 0
        Me.panText.Visible = False
        '
        'lbTextHint
        '
        Me.lbTextHint.AutoSize = True
        Me.lbTextHint.BackColor = System.Drawing.Color.Transparent
        Me.lbTextHint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTextHint.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbTextHint.Location = New System.Drawing.Point(6, 2)
        Me.lbTextHint.Name = "lbTextHint"
        Me.lbTextHint.TabIndex = 2
        Me.lbTextHint.Text = "New text:"
        Me.lbTextHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txText
        '
        Me.txText.BackColor = System.Drawing.Color.White
        Me.txText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txText.Location = New System.Drawing.Point(9, 29)
        Me.txText.Name = "txText"
        Me.txText.Size = New System.Drawing.Size(327, 16)
        Me.txText.TabIndex = 0
        '
        'picSaveT
        '
        Me.picSaveT.BackColor = System.Drawing.Color.Transparent
        Me.picSaveT.Image = My.Resources.btnOK_CheckGreen30
        Me.picSaveT.Location = New System.Drawing.Point(355, 21)
        Me.picSaveT.Name = "picSaveT"
        Me.picSaveT.Size = New System.Drawing.Size(28, 28)
        Me.picSaveT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSaveT.TabIndex = 1
        Me.picSaveT.TabStop = False
        '
        'panValue
        '
        Me.panValue.BackColor = System.Drawing.Color.Transparent
        Me.panValue.Controls.Add(Me.lbValueHint)
        Me.panValue.Controls.Add(Me.txValue)
        Me.panValue.Controls.Add(Me.picSaveSV)
        Me.panValue.Location = New System.Drawing.Point(10, 90)
        Me.panValue.Name = "panValue"
        Me.panValue.Size = New System.Drawing.Size(385, 60)
        Me.panValue.TabIndex = 1
        Me.panValue.Visible = False
        '
        'lbValueHint
        '
        Me.lbValueHint.AutoSize = True
        Me.lbValueHint.BackColor = System.Drawing.Color.Transparent
        Me.lbValueHint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbValueHint.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbValueHint.Location = New System.Drawing.Point(6, 2)
        Me.lbValueHint.Name = "lbValueHint"
        Me.lbValueHint.TabIndex = 2
        Me.lbValueHint.Text = "New value (whole numbers separated by spaces):"
        Me.lbValueHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txValue
        '
        Me.txValue.BackColor = System.Drawing.Color.White
        Me.txValue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txValue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValue.Location = New System.Drawing.Point(9, 29)
        Me.txValue.Name = "txValue"
        Me.txValue.Size = New System.Drawing.Size(327, 16)
        Me.txValue.TabIndex = 0
        '
        'picSaveSV
        '
        Me.picSaveSV.BackColor = System.Drawing.Color.Transparent
        Me.picSaveSV.Image = My.Resources.btnOK_CheckGreen30
        Me.picSaveSV.Location = New System.Drawing.Point(355, 21)
        Me.picSaveSV.Name = "picSaveSV"
        Me.picSaveSV.Size = New System.Drawing.Size(28, 28)
        Me.picSaveSV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSaveSV.TabIndex = 1
        Me.picSaveSV.TabStop = False
        '
        'panRational
        '
        Me.panRational.BackColor = System.Drawing.Color.Transparent
        Me.panRational.Controls.Add(Me.lbRationalHint)
        Me.panRational.Controls.Add(Me.txRational)
        Me.panRational.Controls.Add(Me.picSaveR)
        Me.panRational.Location = New System.Drawing.Point(10, 90)
        Me.panRational.Name = "panRational"
        Me.panRational.Size = New System.Drawing.Size(385, 60)
        Me.panRational.TabIndex = 2
        Me.panRational.Visible = False
        '
        'lbRationalHint
        '
        Me.lbRationalHint.AutoSize = True
        Me.lbRationalHint.BackColor = System.Drawing.Color.Transparent
        Me.lbRationalHint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRationalHint.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbRationalHint.Location = New System.Drawing.Point(6, 2)
        Me.lbRationalHint.Name = "lbRationalHint"
        Me.lbRationalHint.TabIndex = 2
        Me.lbRationalHint.Text = "New value (numerator/denominator):"
        Me.lbRationalHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txRational
        '
        Me.txRational.BackColor = System.Drawing.Color.White
        Me.txRational.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txRational.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRational.Location = New System.Drawing.Point(9, 29)
        Me.txRational.Name = "txRational"
        Me.txRational.Size = New System.Drawing.Size(327, 16)
        Me.txRational.TabIndex = 0
        '
        'picSaveR
        '
        Me.picSaveR.BackColor = System.Drawing.Color.Transparent
        Me.picSaveR.Image = My.Resources.btnOK_CheckGreen30
        Me.picSaveR.Location = New System.Drawing.Point(355, 21)
        Me.picSaveR.Name = "picSaveR"
        Me.picSaveR.Size = New System.Drawing.Size(28, 28)
        Me.picSaveR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSaveR.TabIndex = 1
        Me.picSaveR.TabStop = False
        '
        'panBytes
        '
        Me.panBytes.BackColor = System.Drawing.Color.Transparent
        Me.panBytes.Controls.Add(Me.lbBytesHint)
        Me.panBytes.Controls.Add(Me.txBytes)
        Me.panBytes.Controls.Add(Me.picSave8B)
        Me.panBytes.Location = New System.Drawing.Point(10, 90)
        Me.panBytes.Name = "panBytes"
        Me.panBytes.Size = New System.Drawing.Size(385, 60)
        Me.panBytes.TabIndex = 3
        Me.panBytes.Visible = False
        '
        'lbBytesHint
        '
        Me.lbBytesHint.AutoSize = True
        Me.lbBytesHint.BackColor = System.Drawing.Color.Transparent
        Me.lbBytesHint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBytesHint.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbBytesHint.Location = New System.Drawing.Point(6, 2)
        Me.lbBytesHint.Name = "lbBytesHint"
        Me.lbBytesHint.TabIndex = 2
        Me.lbBytesHint.Text = "New bytes (0 to 255, separated by spaces):"
        Me.lbBytesHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txBytes
        '
        Me.txBytes.BackColor = System.Drawing.Color.White
        Me.txBytes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txBytes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txBytes.Location = New System.Drawing.Point(9, 29)
        Me.txBytes.Name = "txBytes"
        Me.txBytes.Size = New System.Drawing.Size(327, 16)
        Me.txBytes.TabIndex = 0
        '
        'picSave8B
        '
        Me.picSave8B.BackColor = System.Drawing.Color.Transparent
        Me.picSave8B.Image = My.Resources.btnOK_CheckGreen30
        Me.picSave8B.Location = New System.Drawing.Point(355, 21)
        Me.picSave8B.Name = "picSave8B"
        Me.picSave8B.Size = New System.Drawing.Size(28, 28)
        Me.picSave8B.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave8B.TabIndex = 1
        Me.picSave8B.TabStop = False
        '
        'lbMsg
        '
        Me.lbMsg.AutoEllipsis = True
        Me.lbMsg.BackColor = System.Drawing.Color.Transparent
        Me.lbMsg.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMsg.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbMsg.Location = New System.Drawing.Point(16, 160)
        Me.lbMsg.Name = "lbMsg"
        Me.lbMsg.Size = New System.Drawing.Size(434, 20)
        Me.lbMsg.TabIndex = 23
        Me.lbMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(432, 9)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 24
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Image = My.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(37, 5)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 25
        Me.picLogo.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(401, 111)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(28, 28)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 26
        Me.picCancel.TabStop = False
        '
        'fExifEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = My.Resources.Brushed466x224Border
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(466, 216)
        Me.Controls.Add(Me.panText)
        Me.Controls.Add(Me.panValue)
        Me.Controls.Add(Me.panRational)
        Me.Controls.Add(Me.panBytes)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.lbPropName)
        Me.Controls.Add(Me.lbPropValue)
        Me.Controls.Add(Me.lbMsg)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fExifEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fExifEdit"
        Me.panText.ResumeLayout(False)
        Me.panText.PerformLayout()
        Me.panValue.ResumeLayout(False)
        Me.panValue.PerformLayout()
        Me.panRational.ResumeLayout(False)
        Me.panRational.PerformLayout()
        Me.panBytes.ResumeLayout(False)
        Me.panBytes.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaveT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaveSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaveR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave8B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents lbPropName As System.Windows.Forms.Label
    Friend WithEvents lbPropValue As System.Windows.Forms.Label
    Friend WithEvents lbMsg As System.Windows.Forms.Label
    Friend WithEvents panText As System.Windows.Forms.Panel
    Friend WithEvents lbTextHint As System.Windows.Forms.Label
    Friend WithEvents txText As System.Windows.Forms.TextBox
    Friend WithEvents panValue As System.Windows.Forms.Panel
    Friend WithEvents lbValueHint As System.Windows.Forms.Label
    Friend WithEvents txValue As System.Windows.Forms.TextBox
    Friend WithEvents panRational As System.Windows.Forms.Panel
    Friend WithEvents lbRationalHint As System.Windows.Forms.Label
    Friend WithEvents txRational As System.Windows.Forms.TextBox
    Friend WithEvents panBytes As System.Windows.Forms.Panel
    Friend WithEvents lbBytesHint As System.Windows.Forms.Label
    Friend WithEvents txBytes As System.Windows.Forms.TextBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSaveT As System.Windows.Forms.PictureBox
    Friend WithEvents picSaveSV As System.Windows.Forms.PictureBox
    Friend WithEvents picSaveR As System.Windows.Forms.PictureBox
    Friend WithEvents picSave8B As System.Windows.Forms.PictureBox
End Class
