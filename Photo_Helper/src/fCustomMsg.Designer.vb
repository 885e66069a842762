<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCustomMsg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fCustomMsg))
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbMsg01 = New System.Windows.Forms.Label()
        Me.lbMsg02 = New System.Windows.Forms.Label()
        Me.lbNoMoreWarnings = New System.Windows.Forms.Label()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picNoMoreWarnings = New System.Windows.Forms.PictureBox()
        Me.sbarStripCMsg = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNoMoreWarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripCMsg.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbDragBar.Location = New System.Drawing.Point(3, 2)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(495, 29)
        Me.lbDragBar.TabIndex = 120
        Me.lbDragBar.Text = "Custom Message "
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbMsg01
        '
        Me.lbMsg01.BackColor = System.Drawing.Color.Transparent
        Me.lbMsg01.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMsg01.ForeColor = System.Drawing.Color.White
        Me.lbMsg01.Location = New System.Drawing.Point(14, 45)
        Me.lbMsg01.Name = "lbMsg01"
        Me.lbMsg01.Size = New System.Drawing.Size(469, 79)
        Me.lbMsg01.TabIndex = 122
        Me.lbMsg01.Text = resources.GetString("lbMsg01.Text")
        Me.lbMsg01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbMsg02
        '
        Me.lbMsg02.BackColor = System.Drawing.Color.Transparent
        Me.lbMsg02.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMsg02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.lbMsg02.Location = New System.Drawing.Point(39, 129)
        Me.lbMsg02.Name = "lbMsg02"
        Me.lbMsg02.Size = New System.Drawing.Size(364, 22)
        Me.lbMsg02.TabIndex = 125
        Me.lbMsg02.Text = "Do you want Photo Helper to auto-rotate portrait pictures?"
        Me.lbMsg02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNoMoreWarnings
        '
        Me.lbNoMoreWarnings.AutoSize = True
        Me.lbNoMoreWarnings.BackColor = System.Drawing.Color.Transparent
        Me.lbNoMoreWarnings.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNoMoreWarnings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbNoMoreWarnings.Location = New System.Drawing.Point(38, 136)
        Me.lbNoMoreWarnings.Name = "lbNoMoreWarnings"
        Me.lbNoMoreWarnings.Size = New System.Drawing.Size(325, 15)
        Me.lbNoMoreWarnings.TabIndex = 133
        Me.lbNoMoreWarnings.Text = "Do Not Show This Screen Again (Show Extra Help = FALSE)."
        Me.lbNoMoreWarnings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbNoMoreWarnings.Visible = False
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(454, 125)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(26, 26)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 124
        Me.picCancel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCancel, "CANCEL - Close")
        '
        'picOK
        '
        Me.picOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(422, 125)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(26, 26)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 123
        Me.picOK.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOK, "YES - Continue")
        '
        'picNoMoreWarnings
        '
        Me.picNoMoreWarnings.BackColor = System.Drawing.Color.Transparent
        Me.picNoMoreWarnings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picNoMoreWarnings.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picNoMoreWarnings.Location = New System.Drawing.Point(18, 135)
        Me.picNoMoreWarnings.Name = "picNoMoreWarnings"
        Me.picNoMoreWarnings.Size = New System.Drawing.Size(18, 17)
        Me.picNoMoreWarnings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNoMoreWarnings.TabIndex = 132
        Me.picNoMoreWarnings.TabStop = False
        Me.picNoMoreWarnings.Visible = False
        '
        'sbarStripCMsg
        '
        Me.sbarStripCMsg.BackgroundImage = My.Resources.Resources.sbarBack
        Me.sbarStripCMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripCMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus})
        Me.sbarStripCMsg.Location = New System.Drawing.Point(0, 167)
        Me.sbarStripCMsg.Name = "sbarStripCMsg"
        Me.sbarStripCMsg.Size = New System.Drawing.Size(500, 22)
        Me.sbarStripCMsg.TabIndex = 121
        Me.sbarStripCMsg.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.LightGray
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(466, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 118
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
        Me.picLogo.TabIndex = 119
        Me.picLogo.TabStop = False
        '
        'fCustomMsg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(500, 189)
        Me.Controls.Add(Me.lbMsg02)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.lbNoMoreWarnings)
        Me.Controls.Add(Me.picNoMoreWarnings)
        Me.Controls.Add(Me.lbMsg01)
        Me.Controls.Add(Me.sbarStripCMsg)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fCustomMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fCustomMsg"
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNoMoreWarnings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripCMsg.ResumeLayout(False)
        Me.sbarStripCMsg.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents sbarStripCMsg As System.Windows.Forms.StatusStrip
    Friend WithEvents lbMsg01 As System.Windows.Forms.Label
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents lbMsg02 As System.Windows.Forms.Label
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbNoMoreWarnings As System.Windows.Forms.Label
    Friend WithEvents picNoMoreWarnings As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
