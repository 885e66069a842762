' Declares the designer-generated half of a Windows Forms window: its control fields, a
' constructor that builds them, and a Dispose override. It also holds private state for the
' window, including a file-scanning thread, an array of further threads, timers and list sort
' settings. Other partial parts of the class read and change this state.
Imports System.IO
Imports helperClasses
Imports photoBranding
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports EXIF_Helper
Imports commonConstants.commonConstants


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class photoHelper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because those fields stay
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the component container
        ' throws.
        Try
            ' The container is released only on explicit disposal and only if the designer created
            ' one. When disposing is False, managed objects are left untouched.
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
    ''' WithEvents lets handlers in this class attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents picSynchEXIF As System.Windows.Forms.PictureBox
    Friend WithEvents picRotateSynch90 As System.Windows.Forms.PictureBox
    Friend WithEvents webCylaZaAds As System.Windows.Forms.WebBrowser
    Friend WithEvents lbAuthor As System.Windows.Forms.Label
    Friend WithEvents lbAuthorLB As System.Windows.Forms.Label
    Friend WithEvents tmrReSynch As System.Windows.Forms.Timer
    Friend WithEvents picRemEXIF As System.Windows.Forms.PictureBox
    Friend WithEvents picExifInfo As System.Windows.Forms.PictureBox
    Friend WithEvents mnuFleContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenSourceFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowFScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sbarStripPhHelper As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel

    'Threading stuff
    Private bSmallScreen As Object = False
    'Configuration options held globally?
    Private cJQualityTable As SortedDictionary(Of Integer, Integer)
    Private oCOpt As clsConfigOptions
    Public Const PAN_PORTRAIT As Integer = 1, PAN_LANDSCAPE As Integer = 2
    Private iSynchCount As Integer = 0, iReselect As Integer = -1
    Private bIncludeSubs As Boolean = True, bDrag As Boolean = False
    Private pntMStart As System.Drawing.Point, pntFStart As System.Drawing.Point
    Private iDriveType As IO.DriveType = DriveType.Unknown
    Private FileScanner As SourceLoader


    Private thFileScanner As Thread
    Private thPicInformers() As Thread

    Private ThreadsClosed As Boolean = True
    ''' <summary>
    ''' These timers lack WithEvents, so their Tick handlers cannot use Handles and must be wired
    ''' with AddHandler.
    ''' </summary>
    Private tmrCheckThClosure As System.Windows.Forms.Timer, tmrStartNewSearch As System.Windows.Forms.Timer
    Private iWaitForExist As Integer = 5
    Private sngPicProgRatio As Single, sngPicWidth As Single
    Private cFlListTemp As Dictionary(Of String, ListViewItem)
    Private bSourceReadOnly As Boolean = False, bAllowSort As Boolean = False
    ''' <summary>
    ''' This column and direction pair is stored apart from the pair on the next line, so the two
    ''' sort states are kept independently.
    ''' </summary>
    Private clmnItemSortColumn As ColumnHeader, iItemSortOrder As SortOrder
    Private clmnOrderSortColumn As ColumnHeader, iOrderSortOrder As SortOrder
    Private oProcInfo As clsProcessingInfo

    Private oCInfo As clsConfigOptions

    Private UpdateLoader As _UpdateLoader
    Private UpdateDirLabel As _UpdateDirLabel

End Class
