<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fExifInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fExifInfo))
        Me.lstExifProps = New System.Windows.Forms.ListView()
        Me.hdName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbFile = New System.Windows.Forms.Label()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbTakenDate = New System.Windows.Forms.Label()
        Me.picExifEdit = New System.Windows.Forms.PictureBox()
        Me.sbarStrip = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        CType(Me.picExifEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStrip.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstExifProps
        '
        Me.lstExifProps.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstExifProps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdName, Me.hdValue})
        Me.lstExifProps.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExifProps.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lstExifProps.FullRowSelect = True
        Me.lstExifProps.Location = New System.Drawing.Point(13, 97)
        Me.lstExifProps.Name = "lstExifProps"
        Me.lstExifProps.OwnerDraw = True
        Me.lstExifProps.Size = New System.Drawing.Size(433, 545)
        Me.lstExifProps.TabIndex = 102
        Me.lstExifProps.UseCompatibleStateImageBehavior = False
        Me.lstExifProps.View = System.Windows.Forms.View.Details
        '
        'hdName
        '
        Me.hdName.Text = "PROPERTY NAME"
        Me.hdName.Width = 202
        '
        'hdValue
        '
        Me.hdValue.Text = "VALUE"
        Me.hdValue.Width = 227
        '
        'lbFile
        '
        Me.lbFile.BackColor = System.Drawing.Color.Transparent
        Me.lbFile.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.lbFile.Location = New System.Drawing.Point(13, 45)
        Me.lbFile.Name = "lbFile"
        Me.lbFile.Size = New System.Drawing.Size(466, 15)
        Me.lbFile.TabIndex = 101
        Me.lbFile.Text = "644646846468464684646"
        Me.lbFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Symbol", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(1, 3)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(492, 30)
        Me.lbDragBar.TabIndex = 105
        Me.lbDragBar.Text = "                      Digital Photo EXIF Record Viewer."
        '
        'lbTakenDate
        '
        Me.lbTakenDate.BackColor = System.Drawing.Color.Transparent
        Me.lbTakenDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTakenDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.lbTakenDate.Location = New System.Drawing.Point(13, 77)
        Me.lbTakenDate.Name = "lbTakenDate"
        Me.lbTakenDate.Size = New System.Drawing.Size(434, 15)
        Me.lbTakenDate.TabIndex = 108
        Me.lbTakenDate.Text = "1213456456"
        Me.lbTakenDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picExifEdit
        '
        Me.picExifEdit.BackColor = System.Drawing.Color.Transparent
        Me.picExifEdit.Image = My.Resources.Resources.bExifEdit
        Me.picExifEdit.Location = New System.Drawing.Point(446, 180)
        Me.picExifEdit.Name = "picExifEdit"
        Me.picExifEdit.Size = New System.Drawing.Size(33, 21)
        Me.picExifEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExifEdit.TabIndex = 101
        Me.picExifEdit.TabStop = False
        '
        'sbarStrip
        '
        Me.sbarStrip.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStrip.Location = New System.Drawing.Point(0, 656)
        Me.sbarStrip.Name = "sbarStrip"
        Me.sbarStrip.Size = New System.Drawing.Size(494, 22)
        Me.sbarStrip.TabIndex = 107
        Me.sbarStrip.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(4, 17)
        Me.sbarExMsg.Visible = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(457, 6)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 100
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(37, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(50, 28)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 104
        Me.picLogo.TabStop = False
        '
        'fExifInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(494, 678)
        Me.Controls.Add(Me.lbTakenDate)
        Me.Controls.Add(Me.picExifEdit)
        Me.Controls.Add(Me.lbFile)
        Me.Controls.Add(Me.lstExifProps)
        Me.Controls.Add(Me.sbarStrip)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fExifInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fExifInfo"
        CType(Me.picExifEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStrip.ResumeLayout(False)
        Me.sbarStrip.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstExifProps As System.Windows.Forms.ListView
    Friend WithEvents hdName As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents picExifEdit As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbFile As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents sbarStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbTakenDate As System.Windows.Forms.Label
End Class
