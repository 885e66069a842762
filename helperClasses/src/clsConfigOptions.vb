' Holds processing settings as one serializable object graph and saves it to, or loads it from, a
' file with BinaryFormatter. clsConfigOptions owns the search, watermark, EXIF and sharing option
' objects, plus flags, date-filter bounds and a table of ProcExtension entries keyed by lowercase
' extension. Every getter of a reference-typed member creates a default value on first read, so
' callers never receive Nothing from them. Loading falls back to a fresh default instance on any
' failure. Clone builds a copy whose nested option objects and extension entries are new objects.
Imports System.IO
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable()> _
Public Class clsConfigOptions

#Region "Members"
    Private oSrchOpt As clsFlSrchOptions
    Private oWMarkOpt As clsWMarkOptions
    Private oEXIFOpt As clsEXIFOptions
    Private bShowHlp As Boolean
    Private bShowPic As Boolean
    Private bShowProcPreview As Boolean
    Private sTargetPath As String
    Private bNoMove As Boolean
    Private bOverwrite As Boolean
    Private bFltrByDate As Boolean
    ''' <summary>
    ''' These are the two values UseDateType keeps; its setter turns anything other than
    ''' USEDATE_FILE into USEDATE_TAKEN.
    ''' </summary>
    Public Const USEDATE_TAKEN As Integer = 1
    Public Const USEDATE_FILE As Integer = 2
    ''' <summary>
    ''' On a new instance this stays 0 until UseDateType is assigned, because only the setter
    ''' normalizes the value.
    ''' </summary>
    Private iUseDate As Integer
    Private dtFilterStart As DateTime
    Private dtFilterEnd As DateTime
    Private bFixRotation As Boolean
    Private bReduceSize As Boolean
    Private iMaxLongEdge As Integer
    ''' <summary>
    ''' When filled through the ProcessingExtensionList setter, the keys are lowercased extension
    ''' text.
    ''' </summary>
    Private cFExts As Dictionary(Of String, ProcExtension)
    Private oShare As SharePhotos
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Writes the whole object graph reachable from oOptions. Every object in it must be marked
    ''' serializable or Serialize throws. Any exception, including I/O errors, returns False instead
    ''' of propagating.
    ''' </summary>
    Public Shared Function SerializeOptions(ByVal oOptions As clsConfigOptions, _
                                            ByVal sPath As String) As Boolean
        Try
            Dim bFormatter As New BinaryFormatter
            Using oStream As FileStream = File.Open(sPath, FileMode.Create)
                ' FileMode.Create truncates an existing file, so the end is position 0 and the
                ' file is replaced rather than appended to.
                oStream.Seek(0, System.IO.SeekOrigin.End)
                bFormatter.Serialize(oStream, oOptions)
                oStream.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' An empty path, a Nothing path, a missing file, unreadable data or data of another type each
    ''' return a new default instance, so callers always get an object.
    ''' </summary>
    Public Shared Function DeSerializeOptions(ByVal sPath As String) As clsConfigOptions
        Try
            If sPath.Length = 0 OrElse Not (File.Exists(sPath)) Then
                Return New clsConfigOptions
            End If
            Dim bFormatter As New BinaryFormatter
            Using oStream As FileStream = File.OpenRead(sPath)
                Dim oOptions As clsConfigOptions = bFormatter. _
                    Deserialize(oStream)
                oStream.Close()
                Return oOptions
            End Using
        Catch ex As Exception
            Return New clsConfigOptions
        End Try
    End Function
#End Region

#Region "Properties"
    Public Property FileSearchOptions() As clsFlSrchOptions
        Get
            If IsNothing(oSrchOpt) Then
                oSrchOpt = New clsFlSrchOptions
            End If
            Return oSrchOpt
        End Get
        Set(value As clsFlSrchOptions)
            oSrchOpt = value
        End Set
    End Property

    Public Property WatermarkOptions() As clsWMarkOptions
        Get
            If IsNothing(oWMarkOpt) Then
                oWMarkOpt = New clsWMarkOptions
            End If
            Return oWMarkOpt
        End Get
        Set(value As clsWMarkOptions)
            oWMarkOpt = value
        End Set
    End Property

    Public Property EXIFOptions() As clsEXIFOptions
        Get
            If IsNothing(oEXIFOpt) Then
                oEXIFOpt = New clsEXIFOptions
            End If
            Return oEXIFOpt
        End Get
        Set(value As clsEXIFOptions)
            oEXIFOpt = value
        End Set
    End Property

    Public Property ShowHelp() As Boolean
        Get
            Return bShowHlp
        End Get
        Set(ByVal value As Boolean)
            bShowHlp = value
        End Set
    End Property

    Public Property ShowBorwsedPhoto() As Boolean
        Get
            Return bShowPic
        End Get
        Set(ByVal value As Boolean)
            bShowPic = value
        End Set
    End Property

    Public Property ShowProcessingPreview() As Boolean
        Get
            Return bShowProcPreview
        End Get
        Set(ByVal value As Boolean)
            bShowProcPreview = value
        End Set
    End Property

    Public Property TargetFolder() As String
        Get
            If IsNothing(sTargetPath) Then
                sTargetPath = ""
            End If
            Return sTargetPath
        End Get
        Set(ByVal value As String)
            sTargetPath = value
        End Set
    End Property

    Public Property ProcessInPlace() As Boolean
        Get
            Return bNoMove
        End Get
        Set(ByVal value As Boolean)
            bNoMove = value
        End Set
    End Property

    Public Property ForceOverwrite() As Boolean
        Get
            Return bOverwrite
        End Get
        Set(ByVal value As Boolean)
            bOverwrite = value
        End Set
    End Property

    Public Property FilterFilesByDate() As Boolean
        Get
            Return bFltrByDate
        End Get
        Set(ByVal value As Boolean)
            bFltrByDate = value
        End Set
    End Property

    Public Property UseDateType() As Integer
        Get
            Return iUseDate
        End Get
        Set(ByVal value As Integer)
            ' Only USEDATE_FILE (2) is stored as given; any other value, for example 0 or 5, is
            ' stored as USEDATE_TAKEN (1).
            Select Case (value)
                Case USEDATE_FILE
                    iUseDate = value
                Case Else
                    iUseDate = USEDATE_TAKEN
            End Select
        End Set
    End Property

    Public Property FilterStartDate() As DateTime
        Get
            ' DateTime.MinValue marks an unset bound. The first read replaces it with the current
            ' time and stores it, so later reads and serialization keep that moment rather than a
            ' fresh Now.
            If dtFilterStart = DateTime.MinValue Then
                dtFilterStart = Now
            End If
            Return dtFilterStart
        End Get
        Set(ByVal value As DateTime)
            dtFilterStart = value
        End Set
    End Property

    Public Property FilterEndDate() As DateTime
        Get
            ' This uses the same lazy default as FilterStartDate, so each bound of a new instance
            ' is set to the time of its own first read.
            If dtFilterEnd = DateTime.MinValue Then
                dtFilterEnd = Now
            End If
            Return dtFilterEnd
        End Get
        Set(ByVal value As DateTime)
            dtFilterEnd = value
        End Set
    End Property

    Public Property FixRotation() As Boolean
        Get
            Return bFixRotation
        End Get
        Set(ByVal value As Boolean)
            bFixRotation = value
        End Set
    End Property

    Public Property ReduceImageSize() As Boolean
        Get
            Return bReduceSize
        End Get
        Set(ByVal value As Boolean)
            bReduceSize = value
        End Set
    End Property

    Public Property MaxLongEdge() As Integer
        Get
            Return iMaxLongEdge
        End Get
        Set(ByVal value As Integer)
            ' Negative values clamp to 0: for example, -300 becomes 0, while 1600 is kept.
            iMaxLongEdge = If(value > 0, value, 0)
        End Set
    End Property

    Public Property ProcessingExtensionList() As Dictionary(Of String, ProcExtension)
        Get
            If IsNothing(cFExts) Then
                cFExts = New Dictionary(Of String, ProcExtension)
            End If
            Return cFExts
        End Get
        Set(value As Dictionary(Of String, ProcExtension))
            ' Rebuilds the table instead of keeping the caller's dictionary, and lowercases each
            ' key. Keys that differ only by case collapse to whichever is enumerated first, so
            ' .JPG and .jpg leave one entry. The values are the caller's ProcExtension objects,
            ' not copies. A Nothing argument throws inside the loop and the exception is
            ' swallowed, leaving an empty table.
            Try
                cFExts = New Dictionary(Of String, ProcExtension)
                Dim sKey As String
                For Each sKey In value.Keys
                    If Not (cFExts.ContainsKey(sKey.ToLower)) Then
                        cFExts.Add(sKey.ToLower, value(sKey))
                    End If
                Next
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Builds the copy through the public properties, so each setter re-applies its rules. Any
    ''' exception returns a new default instance instead.
    ''' </summary>
    Public ReadOnly Property Clone() As clsConfigOptions
        Get
            Try
                Dim oRV As New clsConfigOptions
                With oRV
                    ' Nested option objects are copied with their own Clone, so later edits to the
                    ' copy do not reach this instance.
                    .EXIFOptions = EXIFOptions.Clone
                    .FileSearchOptions = FileSearchOptions.Clone
                    .FilterEndDate = FilterEndDate
                    .FilterFilesByDate = FilterFilesByDate
                    .FilterStartDate = FilterStartDate
                    .FixRotation = FixRotation
                    ' The copy never inherits ForceOverwrite; it is False whatever this instance
                    ' holds.
                    .ForceOverwrite = False
                    .MaxLongEdge = MaxLongEdge
                    ' Assigning an empty dictionary gives the copy its own table. Entries are then
                    ' added through the getter using the keys as they already stand.
                    .ProcessingExtensionList = New Dictionary(Of String, ProcExtension)
                    For Each PrExt As String In ProcessingExtensionList.Keys
                        ' Each entry gets a new ProcExtension, so toggling Selected on the copy
                        ' leaves the original untouched. The constructor normalizes the extension
                        ' text again, which leaves a value such as .jpg unchanged.
                        .ProcessingExtensionList.Add(PrExt, _
                                                     New ProcExtension(ProcessingExtensionList(PrExt).ProcessingExtension, _
                                                                        ProcessingExtensionList(PrExt).Selected))
                    Next
                    .ReduceImageSize = ReduceImageSize
                    .Sharing = Sharing.Clone
                    .ShowBorwsedPhoto = ShowBorwsedPhoto
                    .ShowHelp = ShowHelp
                    .ShowProcessingPreview = ShowProcessingPreview
                    .TargetFolder = TargetFolder
                    .UseDateType = UseDateType
                    .WatermarkOptions = WatermarkOptions.Clone
                End With
                Return oRV
            Catch ex As Exception
                Return New clsConfigOptions
            End Try
        End Get
    End Property

    Public Property Sharing() As SharePhotos
        Get
            If IsNothing(oShare) Then
                oShare = New SharePhotos
            End If
            Return oShare
        End Get
        Set(value As SharePhotos)
            oShare = value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Pairs one file extension with a selection flag; new instances start selected.
''' </summary>
<Serializable()>
Public Class ProcExtension
    Private sExten As String
    Private bSelected As Boolean = True

    Public Property ProcessingExtension() As String
        Get
            If IsNothing(sExten) Then
                sExten = ""
            End If
            Return sExten
        End Get
        Set(ByVal value As String)
            ' Normalizes to lowercase with a single leading dot. For example, " *.JPG " becomes
            ' "*.jpg" and then ".jpg" after the asterisks are trimmed; "png" becomes ".png" and
            ' "..tif" becomes ".tif". A Nothing value throws on ToLower and the exception is
            ' swallowed, leaving the previous value.
            Try
                value = value.ToLower.Trim.Replace("..", ".")
                value = value.Trim("*"c)
                If Not (value.StartsWith(".")) Then
                    value = "." & value
                End If
                sExten = value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property Selected() As Boolean
        Get
            Return bSelected
        End Get
        Set(ByVal value As Boolean)
            bSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the normalized extension, or an empty string if none was set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return ProcessingExtension
    End Function

    Public Sub New()
        ' default constructor
    End Sub

    ''' <summary>
    ''' Sets both values through the properties, so the extension normalization applies. Errors are
    ''' swallowed, so construction always completes.
    ''' </summary>
    Public Sub New(ByVal sNExten As String, _
                   ByVal bNSelected As Boolean)
        Try
            ProcessingExtension = sNExten
            Selected = bNSelected
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' Settings for a share set: whether to create one, its own target folder and a watermark flag.
''' </summary>
<Serializable()> _
Public Class SharePhotos
    Private bShare As Boolean = False
    Private sSTarget As String
    Private bWatermark As Boolean

    Public Property CreateShareSet() As Boolean
        Get
            Return bShare
        End Get
        Set(ByVal value As Boolean)
            bShare = value
        End Set
    End Property

    Public Property TargetFolder() As String
        Get
            If IsNothing(sSTarget) Then
                sSTarget = ""
            End If
            Return sSTarget
        End Get
        Set(ByVal value As String)
            sSTarget = value
        End Set
    End Property

    Public Property Watermark() As Boolean
        Get
            Return bWatermark
        End Get
        Set(ByVal value As Boolean)
            bWatermark = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the three values into a new instance. An exception is rethrown, and
    ''' clsConfigOptions.Clone turns it into a default configuration.
    ''' </summary>
    Public ReadOnly Property Clone() As SharePhotos
        Get
            Dim oRV As New SharePhotos
            Try
                With oRV
                    .CreateShareSet = CreateShareSet
                    .TargetFolder = TargetFolder
                    .Watermark = Watermark
                End With
                Return oRV
            Catch ex As Exception
                Throw ex
            End Try
        End Get
    End Property
End Class
