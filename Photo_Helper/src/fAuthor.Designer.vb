<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAuthor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fAuthor))
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbCurrentAuthor = New System.Windows.Forms.Label()
        Me.lbAuthorLable = New System.Windows.Forms.Label()
        Me.txNewAuthor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sbarStripAuth = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarCurrentAuthor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.picTakenDateHelp = New System.Windows.Forms.PictureBox()
        Me.sbarStripAuth.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTakenDateHelp, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbDragBar.Size = New System.Drawing.Size(442, 29)
        Me.lbDragBar.TabIndex = 125
        Me.lbDragBar.Text = "Set Picture Author"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCurrentAuthor
        '
        Me.lbCurrentAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentAuthor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCurrentAuthor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbCurrentAuthor.Location = New System.Drawing.Point(22, 72)
        Me.lbCurrentAuthor.Name = "lbCurrentAuthor"
        Me.lbCurrentAuthor.Size = New System.Drawing.Size(407, 25)
        Me.lbCurrentAuthor.TabIndex = 120
        Me.lbCurrentAuthor.Text = "Alexander Morgan"
        '
        'lbAuthorLable
        '
        Me.lbAuthorLable.AutoSize = True
        Me.lbAuthorLable.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorLable.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthorLable.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbAuthorLable.Location = New System.Drawing.Point(16, 49)
        Me.lbAuthorLable.Name = "lbAuthorLable"
        Me.lbAuthorLable.Size = New System.Drawing.Size(154, 17)
        Me.lbAuthorLable.TabIndex = 119
        Me.lbAuthorLable.Text = "Change Current Author:"
        Me.lbAuthorLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNewAuthor
        '
        Me.txNewAuthor.BackColor = System.Drawing.Color.White
        Me.txNewAuthor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txNewAuthor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNewAuthor.Location = New System.Drawing.Point(25, 119)
        Me.txNewAuthor.Name = "txNewAuthor"
        Me.txNewAuthor.Size = New System.Drawing.Size(327, 16)
        Me.txNewAuthor.TabIndex = 126
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(19, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 17)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "To:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sbarStripAuth
        '
        Me.sbarStripAuth.BackgroundImage = My.Resources.sbarBack
        Me.sbarStripAuth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripAuth.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarCurrentAuthor})
        Me.sbarStripAuth.Location = New System.Drawing.Point(0, 178)
        Me.sbarStripAuth.Name = "sbarStripAuth"
        Me.sbarStripAuth.Size = New System.Drawing.Size(450, 22)
        Me.sbarStripAuth.TabIndex = 127
        Me.sbarStripAuth.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(138, 17)
        Me.sbarStatus.Text = "Reset To Current Author:"
        Me.sbarStatus.Visible = False
        '
        'sbarCurrentAuthor
        '
        Me.sbarCurrentAuthor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.sbarCurrentAuthor.Name = "sbarCurrentAuthor"
        Me.sbarCurrentAuthor.Size = New System.Drawing.Size(58, 17)
        Me.sbarCurrentAuthor.Text = "Alex Morgan"
        Me.sbarCurrentAuthor.Visible = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(416, 9)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 123
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(37, 5)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 124
        Me.picLogo.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(401, 111)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(28, 28)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 122
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(365, 111)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(28, 28)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 121
        Me.picSave.TabStop = False
        '
        'picTakenDateHelp
        '
        Me.picTakenDateHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTakenDateHelp.Image = My.Resources.btnHelp19
        Me.picTakenDateHelp.Location = New System.Drawing.Point(410, 53)
        Me.picTakenDateHelp.Name = "picTakenDateHelp"
        Me.picTakenDateHelp.Size = New System.Drawing.Size(19, 19)
        Me.picTakenDateHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTakenDateHelp.TabIndex = 118
        Me.picTakenDateHelp.TabStop = False
        Me.picTakenDateHelp.Visible = False
        '
        'fAuthor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(450, 200)
        Me.Controls.Add(Me.sbarStripAuth)
        Me.Controls.Add(Me.txNewAuthor)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.lbCurrentAuthor)
        Me.Controls.Add(Me.lbAuthorLable)
        Me.Controls.Add(Me.picTakenDateHelp)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fAuthor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fAuthor"
        Me.sbarStripAuth.ResumeLayout(False)
        Me.sbarStripAuth.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTakenDateHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents lbCurrentAuthor As System.Windows.Forms.Label
    Friend WithEvents lbAuthorLable As System.Windows.Forms.Label
    Friend WithEvents picTakenDateHelp As System.Windows.Forms.PictureBox
    Friend WithEvents txNewAuthor As System.Windows.Forms.TextBox
    Friend WithEvents sbarStripAuth As System.Windows.Forms.StatusStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarCurrentAuthor As System.Windows.Forms.ToolStripStatusLabel
End Class
