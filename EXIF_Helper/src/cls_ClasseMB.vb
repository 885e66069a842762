Imports System.Drawing

''' <summary>
''' Holds an overlay's position, size and opacity as plain integers, with no range checks.
''' </summary>
Public Class clsOverlayOptions
    Private iX As Integer
    Private iY As Integer
    Private iWidth As Integer
    Private iHeight As Integer
    Private iOpacity As Integer

    Public Property OverlayX() As Integer
        Get
            Return iX
        End Get
        Set(ByVal value As Integer)
            iX = value
        End Set
    End Property
    Public Property OverlayY() As Integer
        Get
            Return iY
        End Get
        Set(ByVal value As Integer)
            iY = value
        End Set
    End Property
    ''' <summary>
    ''' Built on each read from OverlayX and OverlayY, so it follows later changes to either.
    ''' </summary>
    Public ReadOnly Property OverlayTopLeftCorner() As Point
        Get
            Dim p As Point
            p = New Point(OverlayX, OverlayY)
            Return p
        End Get
    End Property
    Public Property OverlayWidth() As Integer
        Get
            Return iWidth
        End Get
        Set(ByVal value As Integer)
            iWidth = value
        End Set
    End Property
    Public Property OverlayHeight() As Integer
        Get
            Return iHeight
        End Get
        Set(ByVal value As Integer)
            iHeight = value
        End Set
    End Property
    Public Property OverlayOpacity() As Integer
        Get
            Return iOpacity
        End Get
        Set(ByVal value As Integer)
            iOpacity = value
        End Set
    End Property
End Class

''' <summary>
''' Collects file dates, pixel size, orientation and camera metadata for one picture. String getters
''' replace an unset value with an empty string, so they never return Nothing. Validating setters
''' turn out-of-range input into -1 or the default DateTime.
''' </summary>
Public Class clsExtendedInfo

#Region "Public Properties"

    Private sFPath As String
    Public Property FullPath() As String
        Get
            If IsNothing(sFPath) Then sFPath = ""
            Return sFPath
        End Get
        Set(ByVal value As String)
            sFPath = value
        End Set
    End Property


    Private iExifOrient As Integer = -1
    ''' <summary>
    ''' Keeps only the Exif orientation codes 1 to 8. Any other value, such as 0 or 9, is stored as
    ''' -1, which is also the value before any set.
    ''' </summary>
    Public Property ExifOrientation() As Integer
        Get
            Return iExifOrient
        End Get
        Set(ByVal value As Integer)
            Select Case value
                Case 1, 2, 3, 4, 5, 6, 7, 8
                    iExifOrient = value
                Case Else
                    iExifOrient = -1
            End Select
        End Set
    End Property


    Private iPhysOrient As Integer = -1                  '0=square, 1=landscape, 2=portrait, -1=error
    Public Property PhysicalOrientation() As Integer
        Get
            Return iPhysOrient
        End Get
        Set(ByVal value As Integer)
            ' Any other value, such as 3, becomes -1, the same value the constructors assign when
            ' width or height is 0.
            Select Case value
                Case 0, 1, 2
                    iPhysOrient = value
                Case Else
                    iPhysOrient = -1
            End Select
        End Set
    End Property


    Private dtTakenDate As DateTime
    ''' <summary>
    ''' A year of 1700 or earlier, DateTime.MinValue included, is stored as the default DateTime of
    ''' year 1, so a rejected date and a date never set look the same.
    ''' </summary>
    Public Property TakenDate() As DateTime
        Get
            If IsNothing(dtTakenDate) Then dtTakenDate = New DateTime
            Return dtTakenDate
        End Get
        Set(ByVal value As DateTime)
            If value.Year > 1700 Then    ' Make sure Date is reasonable 
                dtTakenDate = value
            Else
                dtTakenDate = New DateTime
            End If
        End Set
    End Property


    Private dtLastModify As DateTime
    Public Property LastModifiedDate() As DateTime
        Get
            If IsNothing(dtLastModify) Then dtLastModify = New DateTime
            Return dtLastModify
        End Get
        Set(ByVal value As DateTime)
            dtLastModify = value
        End Set
    End Property


    Private dtCreate As DateTime
    Public Property FileCreateDate() As DateTime
        Get
            If IsNothing(dtCreate) Then dtCreate = New DateTime
            Return dtCreate
        End Get
        Set(ByVal value As DateTime)
            dtCreate = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the earlier of the two dates. For example, created 10:05 and modified 10:00 gives a
    ''' difference of 300 seconds, which is above 0, so 10:00 is returned. When the two are equal or
    ''' creation is earlier, the creation date is returned.
    ''' </summary>
    Public ReadOnly Property FileDate() As DateTime
        Get
            If FileCreateDate.Subtract(LastModifiedDate).TotalSeconds > 0 Then Return LastModifiedDate
            Return FileCreateDate
        End Get
    End Property


    Private sAuthor As String
    Public Property Author() As String
        Get
            If IsNothing(sAuthor) Then sAuthor = ""
            Return sAuthor
        End Get
        Set(ByVal value As String)
            sAuthor = value
        End Set
    End Property


    Private sTitle As String
    Public Property Title() As String
        Get
            If IsNothing(sTitle) Then sTitle = ""
            Return sTitle
        End Get
        Set(ByVal value As String)
            sTitle = value
        End Set
    End Property


    Private sMake As String
    Public Property Make() As String
        Get
            If IsNothing(sMake) Then sMake = ""
            Return sMake
        End Get
        Set(ByVal value As String)
            sMake = value
        End Set
    End Property


    Private sCamera As String
    Public Property Camera() As String
        Get
            If IsNothing(sCamera) Then sCamera = ""
            Return sCamera
        End Get
        Set(ByVal value As String)
            sCamera = value
        End Set
    End Property


    Private sLens As String
    Public Property Lens() As String
        Get
            If IsNothing(sLens) Then sLens = ""
            Return sLens
        End Get
        Set(ByVal value As String)
            sLens = value
        End Set
    End Property


    Private sFocalLength As String
    Public Property FocalLength() As String
        Get
            If IsNothing(sFocalLength) Then sFocalLength = ""
            Return sFocalLength
        End Get
        Set(ByVal value As String)
            sFocalLength = value
        End Set
    End Property


    Private sShutterSpeed As String
    Public Property ShutterSpeed() As String
        Get
            If IsNothing(sShutterSpeed) Then sShutterSpeed = ""
            Return sShutterSpeed
        End Get
        Set(ByVal value As String)
            sShutterSpeed = value
        End Set
    End Property


    Private sAperture As String
    Public Property Aperture() As String
        Get
            If IsNothing(sAperture) Then sAperture = ""
            Return sAperture
        End Get
        Set(ByVal value As String)
            sAperture = value
        End Set
    End Property


    Private sISO As String
    Public Property ISO() As String
        Get
            If IsNothing(sISO) Then sISO = ""
            Return sISO
        End Get
        Set(ByVal value As String)
            sISO = value
        End Set
    End Property


    Private iImgHeight As Integer
    Public Property ImageHeight() As Integer
        Get
            Return iImgHeight
        End Get
        Set(ByVal value As Integer)
            iImgHeight = value
        End Set
    End Property


    Private iImgWidth As Integer
    Public Property ImageWidth() As Integer
        Get
            Return iImgWidth
        End Get
        Set(ByVal value As Integer)
            iImgWidth = value
        End Set
    End Property


    Private iQuality As Integer = 100                      'Loss of quality factor.
    ''' <summary>
    ''' Stays at 100 unless a constructor that takes cQTable sets it through GetJPEGQuality.
    ''' </summary>
    Public Property ImageQuality() As Integer
        Get
            Return iQuality
        End Get
        Set(ByVal value As Integer)
            iQuality = value
        End Set
    End Property

#End Region


#Region "Empty Constructor"

    ''' <summary>
    ''' Leaves every property at its field default: empty path and texts, orientations -1, default
    ''' dates and quality 100.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region


#Region "File Path Constructor"

    ''' <summary>
    ''' With bReadDetail False, only FullPath is set. With True, the path must name an existing file
    ''' or an ArgumentException is raised. File times come from FileInfo, then the loaded image
    ''' supplies size, orientation, metadata through clsEXIFHelper, and a quality estimate from
    ''' cQTable. Exceptions, such as from a file that is not an image, go back to the caller.
    ''' </summary>
    Public Sub New(ByVal sNPath As String, ByVal bReadDetail As Boolean, ByVal cQTable As SortedDictionary(Of Integer, Integer))
        Try
            FullPath = sNPath
            If bReadDetail Then
                If FullPath.Length > 0 AndAlso IO.File.Exists(FullPath) Then
                    Dim fInfo As IO.FileInfo = New IO.FileInfo(FullPath)
                    FileCreateDate = fInfo.CreationTime
                    LastModifiedDate = fInfo.LastWriteTime
                    ' bs is used only for its Name and stays open until the bitmap has been
                    ' disposed.
                    Dim bs As IO.FileStream = IO.File.Open(FullPath, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim bmpImage As Bitmap
                    ' libgdiplus (Mono) reads the Exif PropertyItems only when the image is loaded from a file.
                    bmpImage = Image.FromFile(bs.Name)
                    ImageHeight = bmpImage.Height
                    ImageWidth = bmpImage.Width
                    ' A zero width or height gives -1. Otherwise the three tests exclude each
                    ' other: 4000 by 3000 gives 1, 3000 by 3000 gives 0, and 3000 by 4000 gives 2.
                    If bmpImage.Width = 0 OrElse bmpImage.Height = 0 Then
                        PhysicalOrientation = -1
                    Else
                        If bmpImage.Width > bmpImage.Height Then PhysicalOrientation = 1
                        If bmpImage.Width = bmpImage.Height Then PhysicalOrientation = 0
                        If bmpImage.Width < bmpImage.Height Then PhysicalOrientation = 2
                    End If
                    TakenDate = clsEXIFHelper.PictureTakenDate(bmpImage)
                    Author = clsEXIFHelper.Author(bmpImage)
                    Title = clsEXIFHelper.PictureTitle(bmpImage)
                    ExifOrientation = clsEXIFHelper.Orientation(bmpImage)
                    Make = clsEXIFHelper.EquipMake(bmpImage)
                    Camera = clsEXIFHelper.EquipModel(bmpImage)
                    Lens = clsEXIFHelper.LensModel(bmpImage)
                    FocalLength = clsEXIFHelper.FocalLength(bmpImage)
                    ShutterSpeed = clsEXIFHelper.ShutterSpeed(bmpImage)
                    Aperture = clsEXIFHelper.Aperture(bmpImage)
                    ISO = clsEXIFHelper.ISO(bmpImage)
                    ImageQuality = clsEXIFHelper.GetJPEGQuality(bmpImage, cQTable)
                    ' The bitmap is disposed before the stream is closed, and this happens only
                    ' when every read above has succeeded.
                    bmpImage.Dispose()
                    bs.Close()
                    bs.Dispose()
                Else
                    Throw New ArgumentException("Invalid Picture File Path. (123)")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region


#Region "Bitmap Constructor"

    ''' <summary>
    ''' Reads the same details from a bitmap the caller already holds. It skips the quality
    ''' estimate, so ImageQuality stays 100, and sets file dates only when sNPath names an existing
    ''' file. The bitmap is not disposed here, so the caller keeps ownership. Exceptions are
    ''' swallowed, leaving unassigned properties at their defaults. A Nothing sNPath fails at the
    ''' Length check, before anything is set.
    ''' </summary>
    Public Sub New(ByVal bmpImage As Bitmap, ByVal sNPath As String)
        Try
            If sNPath.Length > 0 Then FullPath = sNPath

            If IO.File.Exists(sNPath) Then
                Dim fInfo As IO.FileInfo = New IO.FileInfo(sNPath)
                FileCreateDate = fInfo.CreationTime
                LastModifiedDate = fInfo.LastWriteTime
            End If
            ' bmpOrig refers to the same object as bmpImage, not a copy.
            Dim bmpOrig As Bitmap = bmpImage

            ImageHeight = bmpOrig.Height
            ImageWidth = bmpOrig.Width

            If bmpOrig.Width = 0 OrElse bmpOrig.Height = 0 Then
                PhysicalOrientation = -1
            Else
                If bmpOrig.Width > bmpOrig.Height Then PhysicalOrientation = 1
                If bmpOrig.Width = bmpOrig.Height Then PhysicalOrientation = 0
                If bmpOrig.Width < bmpOrig.Height Then PhysicalOrientation = 2
            End If

            TakenDate = clsEXIFHelper.PictureTakenDate(bmpOrig)
            Author = clsEXIFHelper.Author(bmpOrig)
            Title = clsEXIFHelper.PictureTitle(bmpOrig)
            ExifOrientation = clsEXIFHelper.Orientation(bmpOrig)
            Make = clsEXIFHelper.EquipMake(bmpOrig)
            Camera = clsEXIFHelper.EquipModel(bmpOrig)
            Lens = clsEXIFHelper.LensModel(bmpOrig)
            FocalLength = clsEXIFHelper.FocalLength(bmpOrig)
            ShutterSpeed = clsEXIFHelper.ShutterSpeed(bmpOrig)
            Aperture = clsEXIFHelper.Aperture(bmpOrig)
            ISO = clsEXIFHelper.ISO(bmpOrig)

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Bitmap Constructor with QTables"

    ''' <summary>
    ''' Works like the previous constructor but adds ImageQuality from GetJPEGQuality and cQTable as
    ''' the last step. Any earlier exception is swallowed and leaves quality at 100.
    ''' </summary>
    Public Sub New(ByVal bmpImage As Bitmap, ByVal sNPath As String, ByVal cQTable As SortedDictionary(Of Integer, Integer))
        Try
            If sNPath.Length > 0 Then FullPath = sNPath

            If IO.File.Exists(sNPath) Then
                Dim fInfo As IO.FileInfo = New IO.FileInfo(sNPath)
                FileCreateDate = fInfo.CreationTime
                LastModifiedDate = fInfo.LastWriteTime
            End If
            Dim bmpOrig As Bitmap = bmpImage

            ImageHeight = bmpOrig.Height
            ImageWidth = bmpOrig.Width

            If bmpOrig.Width = 0 OrElse bmpOrig.Height = 0 Then
                PhysicalOrientation = -1
            Else
                If bmpOrig.Width > bmpOrig.Height Then PhysicalOrientation = 1
                If bmpOrig.Width = bmpOrig.Height Then PhysicalOrientation = 0
                If bmpOrig.Width < bmpOrig.Height Then PhysicalOrientation = 2
            End If

            TakenDate = clsEXIFHelper.PictureTakenDate(bmpOrig)
            Author = clsEXIFHelper.Author(bmpOrig)
            Title = clsEXIFHelper.PictureTitle(bmpOrig)
            ExifOrientation = clsEXIFHelper.Orientation(bmpOrig)
            Make = clsEXIFHelper.EquipMake(bmpOrig)
            Camera = clsEXIFHelper.EquipModel(bmpOrig)
            Lens = clsEXIFHelper.LensModel(bmpOrig)
            FocalLength = clsEXIFHelper.FocalLength(bmpOrig)
            ShutterSpeed = clsEXIFHelper.ShutterSpeed(bmpOrig)
            Aperture = clsEXIFHelper.Aperture(bmpOrig)
            ISO = clsEXIFHelper.ISO(bmpOrig)
            ImageQuality = clsEXIFHelper.GetJPEGQuality(bmpOrig, cQTable)

        Catch ex As Exception
        End Try
    End Sub

#End Region
End Class
