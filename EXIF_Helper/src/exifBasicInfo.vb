Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' A serializable holder for a picture's type, file and taken dates, author and two orientations.
''' It is filled from a file path or from a Bitmap through clsEXIFHelper's readers, and string-keyed
''' dictionaries of it are saved and loaded with BinaryFormatter.
''' </summary>
<Serializable()> Public Class exifBasicInfo
    'Used to provide a simple and SERIALIZABLE structure to store exif data to
    Public Const IMAGE_UNKNOWN As Integer = 0
    Public Const IMAGE_JPG As Integer = 1
    Public Const IMAGE_PNG As Integer = 2
    Public Const IMAGE_BMP As Integer = 3
    Public Const IMAGE_GIF As Integer = 4
    Public Const IMAGE_TIF As Integer = 5
    Public Const IMAGE_WMF As Integer = 6

    ''' <summary>
    ''' The values SupportType returns: GIF gets info only, the other known types display, and an
    ''' unknown type gets none.
    ''' </summary>
    Public Const SUPPORT_NONE As Integer = 0
    Public Const SUPPORT_INFOONLY As Integer = 1
    Public Const SUPPORT_DISPLAY As Integer = 2

    ''' <summary>
    ''' Identifies the format from the file's first bytes, not its extension. A bad path throws
    ''' inside the Try and, like any read error, gives IMAGE_UNKNOWN.
    ''' </summary>
    Public Shared Function GetImageType(ByVal sPath As String) As Integer
        Try
            If sPath.Length = 0 OrElse Not IO.File.Exists(sPath) Then
                Throw New ArgumentException("Invalid File Path (25)")
            End If
            Dim fs As FileStream
            Dim br As BinaryReader
            ' Ten bytes hold the longest signature checked below; bytes past the end of a shorter
            ' file stay 0.
            Dim bRdr(9) As Byte                                         'read 0-9 to read as many types as possible
            fs = New FileStream(sPath, FileMode.Open, FileAccess.Read, FileShare.Read)
            br = New BinaryReader(fs)
            br.BaseStream.Seek(0, SeekOrigin.Begin)
            br.Read(bRdr, 0, 10)
            br.Close()
            br.Dispose()
            fs.Close()
            fs.Dispose()

            ' Select Case True takes the first Case whose bytes match, so the order decides if two
            ' signatures could match. TIFF is accepted under three signatures.
            Select Case True
                Case ((bRdr(0) = 255) AndAlso (bRdr(1) = 216) AndAlso (bRdr(2) = 255))
                    Return IMAGE_JPG
                Case ((bRdr(0) = 66) AndAlso (bRdr(1) = 77))
                    Return IMAGE_BMP
                Case ((bRdr(0) = 137) AndAlso (bRdr(1) = 80) AndAlso (bRdr(2) = 78) AndAlso (bRdr(3) = 71))
                    Return IMAGE_PNG
                Case ((bRdr(0) = 71) AndAlso (bRdr(1) = 73) AndAlso (bRdr(2) = 70) AndAlso (bRdr(3) = 56))
                    Return IMAGE_GIF
                Case ((bRdr(0) = 73) AndAlso (bRdr(1) = 73) AndAlso (bRdr(2) = 42))
                    Return IMAGE_TIF
                Case ((bRdr(0) = 77) AndAlso (bRdr(1) = 77) AndAlso (bRdr(2) = 0))
                    Return IMAGE_TIF
                Case ((bRdr(0) = 73) AndAlso (bRdr(1) = 32) AndAlso (bRdr(2) = 73))
                    Return IMAGE_TIF
                Case ((bRdr(0) = 215) AndAlso (bRdr(1) = 205) AndAlso (bRdr(2) = 198))
                    Return IMAGE_WMF
                Case Else
                    Return IMAGE_UNKNOWN
            End Select
        Catch ex As Exception
            Return IMAGE_UNKNOWN
        End Try
    End Function

    ''' <summary>
    ''' FileMode.Create empties an existing file, so the dictionary replaces its content. Any
    ''' failure returns False instead of throwing.
    ''' </summary>
    Public Shared Function SerializeBInfo(ByVal sTargetPath As String, ByVal cBICollection As Dictionary(Of String, exifBasicInfo)) As Boolean
        Try
            Dim binFormat As BinaryFormatter = New BinaryFormatter()
            Using fs As FileStream = File.Open(sTargetPath, FileMode.Create)
                fs.Seek(0, SeekOrigin.End)
                binFormat.Serialize(fs, cBICollection)
                fs.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A missing file or an empty path gives an empty dictionary. A read or cast failure is
    ''' rethrown to the caller, unlike the other methods here.
    ''' </summary>
    Public Shared Function DeSerializeBInfo(ByVal sSourcePath As String) As Dictionary(Of String, exifBasicInfo)
        Try
            If sSourcePath.Length = 0 OrElse Not IO.File.Exists(sSourcePath) Then
                Return New Dictionary(Of String, exifBasicInfo)
            Else
                Dim binFormat As BinaryFormatter = New BinaryFormatter()
                Dim cBICollTarget As New Dictionary(Of String, exifBasicInfo)
                Using fs As FileStream = File.OpenRead(sSourcePath)

                    ' The cast succeeds only when the file holds a dictionary of exactly this
                    ' type, such as SerializeBInfo writes.
                    cBICollTarget = DirectCast(binFormat.Deserialize(fs), Dictionary(Of String, exifBasicInfo))
                    fs.Close()
                End Using
                Return cBICollTarget
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    '**********************************************************************************************************************************************

    Private iImgType As Integer = IMAGE_UNKNOWN                    ' image type
    ''' <summary>
    ''' Set by the path constructor and by SupportType, which detects the type lazily.
    ''' </summary>
    Public Property ImageType() As Integer
        Get
            Return iImgType
        End Get
        Set(ByVal value As Integer)
            iImgType = value
        End Set
    End Property


    Private iSType As Integer = 0
    ''' <summary>
    ''' The getter can change state: while the type is unknown it reads the file at FullPath and
    ''' stores the detected type, so later reads skip the file. An unreadable file gives
    ''' SUPPORT_NONE and leaves the type unknown.
    ''' </summary>
    Public ReadOnly Property SupportType() As Integer
        Get
            Try
                Select Case ImageType()
                    Case IMAGE_BMP, IMAGE_JPG, IMAGE_PNG, IMAGE_TIF, IMAGE_WMF
                        Return SUPPORT_DISPLAY
                    Case IMAGE_GIF
                        Return SUPPORT_INFOONLY
                    Case Else
                        ImageType() = GetImageType(FullPath)
                        Select Case ImageType()
                            Case IMAGE_BMP, IMAGE_JPG, IMAGE_PNG, IMAGE_TIF, IMAGE_WMF
                                Return SUPPORT_DISPLAY
                            Case IMAGE_GIF
                                Return SUPPORT_INFOONLY
                            Case Else
                                Return SUPPORT_NONE
                        End Select
                End Select
            Catch ex As Exception
                Return SUPPORT_NONE
            End Try
        End Get
    End Property


    Private iExifOrient As Integer = -1
    ''' <summary>
    ''' Only the eight Exif orientation values are kept; anything else, including the -1 of an
    ''' absent tag, becomes -1.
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
    ''' <summary>
    ''' Values outside 0 to 2 become -1, the error value.
    ''' </summary>
    Public Property PhysicalOrientation() As Integer
        Get
            Return iPhysOrient
        End Get
        Set(ByVal value As Integer)
            Select Case value
                Case 0, 1, 2
                    iPhysOrient = value
                Case Else
                    iPhysOrient = -1
            End Select
        End Set
    End Property


    Private dtTakenDate As DateTime
    Public Property TakenDate() As DateTime
        Get
            If IsNothing(dtTakenDate) Then dtTakenDate = New DateTime
            Return dtTakenDate
        End Get
        Set(ByVal value As DateTime)
            ' Years up to 1766 count as no date and are replaced by the default DateTime. A failed
            ' PictureTakenDate, which returns the default, therefore stays recognisable as unset.
            If value.Year > 1766 Then    ' Make sure Date is reasonable 
                dtTakenDate = value
            Else
                dtTakenDate = New DateTime
            End If
        End Set
    End Property


    ''' <summary>
    ''' Prefers the Exif taken date, falls back to FileDate, and returns the default when neither
    ''' passes the year test.
    ''' </summary>
    Public ReadOnly Property PhotoDate() As DateTime
        Get
            If TakenDate.Year > 1766 Then Return TakenDate
            If FileDate.Year > 1766 Then Return FileDate
            Return New DateTime
        End Get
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


    Public ReadOnly Property FileDate() As DateTime
        Get
            ' Returns the earlier of the two times. A copied file can have a creation time later
            ' than its last write, and then the last-write time is returned.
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


    Private sPath As String
    ''' <summary>
    ''' The setter trims surrounding blanks, and the getter turns an unset path into "" so callers
    ''' can test Length.
    ''' </summary>
    Public Property FullPath() As String
        Get
            If IsNothing(sPath) Then sPath = ""
            Return sPath
        End Get
        Set(ByVal value As String)
            sPath = value.Trim
        End Set
    End Property


#Region "Empty Constructor"

    Public Sub New()
    End Sub

#End Region

#Region "New Constructor"
    ''' <summary>
    ''' With bReadDetail False only the path is stored. Any failure, including the invalid-path
    ''' error thrown below, is swallowed, and the fields set before it keep their values.
    ''' </summary>
    Public Sub New(ByVal sNPath As String, ByVal bReadDetail As Boolean)
        Try
            FullPath = sNPath
            If bReadDetail Then
                If FullPath.Length > 0 AndAlso IO.File.Exists(FullPath) Then
                    ImageType = GetImageType(sNPath)
                    Dim fInfo As IO.FileInfo = New IO.FileInfo(FullPath)
                    ' File dates are taken before the image is opened, so they survive a failure
                    ' while decoding.
                    FileCreateDate = fInfo.CreationTime
                    LastModifiedDate = fInfo.LastWriteTime
                    If ImageType() = IMAGE_JPG OrElse ImageType() = IMAGE_BMP OrElse ImageType() = IMAGE_PNG OrElse _
                        ImageType() = IMAGE_TIF OrElse ImageType() = IMAGE_GIF OrElse ImageType() = IMAGE_WMF Then
                        Dim bs As IO.FileStream = IO.File.Open(FullPath, IO.FileMode.Open, IO.FileAccess.Read)
                        Dim bmpImage As Bitmap
                        ' libgdiplus (Mono) reads the Exif PropertyItems only when the image is loaded from a file.
                        bmpImage = Image.FromFile(bs.Name)
                        ' Wider than tall gives 1, square gives 0, taller than wide gives 2; a
                        ' zero side gives -1.
                        If bmpImage.Width = 0 OrElse bmpImage.Height = 0 Then
                            PhysicalOrientation = -1
                        Else
                            If bmpImage.Width > bmpImage.Height Then PhysicalOrientation = 1
                            If bmpImage.Width = bmpImage.Height Then PhysicalOrientation = 0
                            If bmpImage.Width < bmpImage.Height Then PhysicalOrientation = 2
                        End If
                        ' The Exif readers return defaults instead of throwing, and the setters
                        ' turn a missing date into the default DateTime and a missing orientation
                        ' into -1.
                        TakenDate = clsEXIFHelper.PictureTakenDate(bmpImage)
                        Author = clsEXIFHelper.Author(bmpImage)
                        ExifOrientation = clsEXIFHelper.Orientation(bmpImage)
                        bmpImage.Dispose()
                        bs.Close()
                        bs.Dispose()
                    End If
                Else
                    Throw New ArgumentException("Invalid Picture File Path. (123)")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rereads the file only when its last-write time differs from the stored one, so an unchanged
    ''' file is not reopened. ImageType is not detected again.
    ''' </summary>
    Public Sub CheckForUpdates()
        Try
            If FullPath.Length > 0 AndAlso IO.File.Exists(FullPath) Then
                Dim fInfo As IO.FileInfo = New IO.FileInfo(FullPath)
                If LastModifiedDate.Subtract(fInfo.LastWriteTime).TotalSeconds <> 0 Then
                    LastModifiedDate = fInfo.LastWriteTime
                    FileCreateDate = fInfo.CreationTime
                    Dim bs As IO.FileStream = IO.File.Open(FullPath, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim bmpImage As Bitmap
                    bmpImage = Image.FromFile(bs.Name)
                    If bmpImage.Width = 0 OrElse bmpImage.Height = 0 Then
                        PhysicalOrientation = -1
                    Else
                        If bmpImage.Width > bmpImage.Height Then PhysicalOrientation = 1
                        If bmpImage.Width = bmpImage.Height Then PhysicalOrientation = 0
                        If bmpImage.Width < bmpImage.Height Then PhysicalOrientation = 2
                    End If
                    TakenDate = clsEXIFHelper.PictureTakenDate(bmpImage)
                    Author = clsEXIFHelper.Author(bmpImage)
                    ExifOrientation = clsEXIFHelper.Orientation(bmpImage)
                    bmpImage.Dispose()
                    bs.Close()
                    bs.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Bitmap Constructor"

    ''' <summary>
    ''' Reads only from the given Bitmap, which stays with the caller and is not disposed. ImageType
    ''' and the file dates keep their defaults, so SupportType will probe FullPath when it is set.
    ''' </summary>
    Public Sub New(ByVal bmpImage As Bitmap, Optional ByVal sNPath As String = "")
        Try
            ' An empty sNPath leaves FullPath unset, and its getter then returns "".
            If sNPath.Length > 0 Then FullPath = sNPath
            Dim bmpOrig As Bitmap = bmpImage
            If bmpOrig.Width = 0 OrElse bmpOrig.Height = 0 Then
                PhysicalOrientation = -1
            Else
                If bmpOrig.Width > bmpOrig.Height Then PhysicalOrientation = 1
                If bmpOrig.Width = bmpOrig.Height Then PhysicalOrientation = 0
                If bmpOrig.Width < bmpOrig.Height Then PhysicalOrientation = 2
            End If

            TakenDate = clsEXIFHelper.PictureTakenDate(bmpOrig)
            Author = clsEXIFHelper.Author(bmpOrig)
            ExifOrientation = clsEXIFHelper.Orientation(bmpOrig)
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
