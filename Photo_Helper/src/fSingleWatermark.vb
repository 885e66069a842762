<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fSingleWatermark
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and are skipped when the container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents mnuCopyrightMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCRightNotice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCTextSeparator01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPaste As System.Windows.Forms.ToolStripMenuItem

    Private iOpacityTrack As Int32 = 0
    Private oWMarkOptions As helperClasses.clsWMarkOptions
    ''' <summary>
    ''' This field is Friend, so other code in the same assembly can read or assign it.
    ''' </summary>
    Friend oSourceExInfo As EXIF_Helper.clsExtendedInfo
    Private fFScreen As fFullScreen
    Private bDrag As Boolean = False
    Private pntMStart As Point
    Private pntFStart As Point

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
