' Declares a wizard form's designer-managed half: its labels, picture boxes, panels, buttons and
' context menu, disposal of its component container, and fields for mouse-drag positions, an
' orientation flag and a source string.
Imports System.Core.DrawingExt
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fBrandWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's disposal run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbCTGeneralInfo As System.Windows.Forms.Label
    Friend WithEvents picFullScreen As System.Windows.Forms.PictureBox
    Friend WithEvents picRefreshPreview As System.Windows.Forms.PictureBox
    Friend WithEvents panCTSize As System.Windows.Forms.Panel
    Friend WithEvents panATSize As System.Windows.Forms.Panel
    Friend WithEvents panImgSize As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyrightNotice As System.Windows.Forms.ToolStripMenuItem

    Private bDrag As Boolean = False 'determines if user can drag the form
    Private pntMStart As Point
    Private pntFStart As Point
#Region "Declarations"
    ''' <summary>
    ''' Friend fields are reachable from elsewhere in the assembly; sBaseSource starts as an empty
    ''' string, not Nothing.
    ''' </summary>
    Friend bLandscape As Boolean = False
    Private bSlierDrag As Boolean = False
    Private pntSliderMStart As Point
    Private pntSliderPicStart As Point
    Friend sBaseSource As String = ""
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields stay Nothing until it creates
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
