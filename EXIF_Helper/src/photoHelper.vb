' Holds the file date and Exif metadata of one picture, and derives from them a display date, a
' year-and-month placement tag and a content hash. A caller sets PicturePath, through the
' constructor or the property, then calls GetPictureInfo. That call fills FileDate from the file
' system and, when asked, loads the image and copies each value read by clsEXIFHelper into the
' properties; the Bitmap overload reads an already loaded image instead. UseTakenDate decides
' whether the date-based properties read TakenDate or FileDate. Hash is computed lazily from the
' file's bytes and cached until the path changes.
Imports System.IO
Imports System.Text
Imports System.Drawing
Imports System.Security.Cryptography

Public Class photoHelper

#Region "Picture Properties"
    ''' <summary>
    ''' Holds either an existing file's path or an empty string; the setter keeps this rule, and the
    ''' getter turns an unset value into an empty string.
    ''' </summary>
    Private sPath As String
    Public Property PicturePath() As String
        Get
            If IsNothing(sPath) Then
                sPath = ""
            End If
            Return sPath
        End Get
        Set(ByVal value As String)
            ' Clearing the cached hash first makes Hash recompute for the new file, even when the
            ' new path is rejected.
            sHash = ""
            ' A path to a missing file is not stored; it leaves PicturePath empty, which the other
            ' members treat as no picture.
            If File.Exists(value) Then
                sPath = value
            Else
                sPath = ""
            End If
        End Set
    End Property

    Public ReadOnly Property PictureDate() As Date
        Get
            ' Falls back to FileDate when taken dates are switched off or TakenDate has a year of
            ' 1900 or earlier; an unset TakenDate has year 1, so a picture without an Exif date
            ' shows its file date.
            If UseTakenDate Then
                If TakenDate.Year > 1900 Then
                    Return TakenDate
                End If
            End If
            Return FileDate
        End Get
    End Property

    Private tmTakenDate As Date
    Public Property TakenDate() As Date
        Get
            If IsNothing(tmTakenDate) Then
                tmTakenDate = Nothing
            End If
            Return tmTakenDate
        End Get
        Set(ByVal value As Date)
            tmTakenDate = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at -1 meaning unknown; GetEXIFTags stores the raw value read from the image and
    ''' resets it to -1 on failure.
    ''' </summary>
    Private shOrientation As Short = -1
    Public ReadOnly Property PictureOrientation() As Short
        Get
            ' Only the values 1 through 8 are kept; any other value, e.g. 0 or 9, is overwritten
            ' with -1 so callers see a single unknown marker.
            Select Case shOrientation
                Case 1, 2, 3, 4, 5, 6, 7, 8
                    'Place Holder
                Case Else
                    shOrientation = -1
            End Select
            Return shOrientation
        End Get
    End Property

    Private sTitle As String
    Public Property Title() As String
        Get
            Return sTitle
        End Get
        Set(ByVal value As String)
            sTitle = value
        End Set
    End Property

    Private sAuthor As String
    Public Property Author() As String
        Get
            Return sAuthor
        End Get
        Set(ByVal value As String)
            sAuthor = value
        End Set
    End Property

    Private sCamara As String
    Public Property Camera() As String
        Get
            Return sCamara
        End Get
        Set(ByVal value As String)
            sCamara = value
        End Set
    End Property
    Private sModel As String
    Public Property Model() As String
        Get
            Return sModel
        End Get
        Set(ByVal value As String)
            sModel = value
        End Set
    End Property


    Private sShutterSpeed As String
    Public Property ShutterSpeed() As String
        Get
            Return sShutterSpeed
        End Get
        Set(ByVal value As String)
            sShutterSpeed = value
        End Set
    End Property

    Private sAperture As String
    Public Property Aperture() As String
        Get
            Return sAperture
        End Get
        Set(ByVal value As String)
            sAperture = value
        End Set
    End Property

    Private sISO As String
    Public Property ISO() As String
        Get
            Return sISO
        End Get
        Set(ByVal value As String)
            sISO = value
        End Set
    End Property

    ''' <summary>
    ''' Bits read by the flash properties; stays Nothing until GetEXIFTags succeeds, which makes
    ''' each of them return False.
    ''' </summary>
    Private aFlashMode As BitArray
    Private bFlashUsed As Boolean
    Public ReadOnly Property FlashUsed() As Boolean
        Get
            If IsNothing(aFlashMode) OrElse aFlashMode.Length = 0 Then
                Return False
            End If
            Return aFlashMode(0)
        End Get
    End Property

    Public ReadOnly Property AutoFlash() As Boolean
        Get
            Try
                ' True only when bits 3 and 4 are both set; a missing or too-short array throws,
                ' and the handler turns that into False.
                Return aFlashMode(3) And aFlashMode(4)
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public ReadOnly Property RedEyeReduction() As Boolean
        Get
            Try
                ' Bit 6 alone, with the same False fallback as AutoFlash when the bits are
                ' unavailable.
                Return aFlashMode(6)
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Private sLSource As String
    Public Property LightSource() As String
        Get
            Return sLSource
        End Get
        Set(ByVal value As String)
            sLSource = value
        End Set
    End Property

    Private sFocalLength As String
    Public Property FocalLength() As String
        Get
            Return sFocalLength
        End Get
        Set(ByVal value As String)
            sFocalLength = value
        End Set
    End Property


    Private sFocalLength35 As String
    Public Property FocalLength35() As String
        Get
            Return sFocalLength35
        End Get
        Set(ByVal value As String)
            sFocalLength35 = value
        End Set
    End Property

    Private sContrast As String
    Public Property Contrast() As String
        Get
            Return sContrast
        End Get
        Set(ByVal value As String)
            sContrast = value
        End Set
    End Property


    Private sWBalance As String
    Public Property WhiteBalance() As String
        Get
            Return sWBalance
        End Get
        Set(ByVal value As String)
            sWBalance = value
        End Set
    End Property


    Private sPictureDescription As String
    Public Property PictureDescription() As String
        Get
            Return sPictureDescription
        End Get
        Set(ByVal value As String)
            sPictureDescription = value
        End Set
    End Property

    Private tmFileDate As Date
    Public Property FileDate() As Date
        Get
            If IsNothing(tmFileDate) Then
                tmFileDate = Nothing
            End If
            Return tmFileDate
        End Get
        Set(ByVal value As Date)
            tmFileDate = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, so new instances prefer the Exif taken date.
    ''' </summary>
    Private bUseTDate As Boolean = True
    Public Property UseTakenDate() As Boolean
        Get
            Return bUseTDate
        End Get
        Set(ByVal value As Boolean)
            bUseTDate = value
        End Set
    End Property

    Public ReadOnly Property Year() As String
        Get
            Try
                ' Reads TakenDate directly without the year test PictureDate applies, so an unset
                ' taken date yields "0001" rather than the file date's year; a year of 2015 gives
                ' "2015".
                If UseTakenDate Then
                    Return TakenDate.Year.ToString("0000")
                Else
                    Return FileDate.Year.ToString("0000")
                End If
            Catch ex As Exception
                Return "0000"
            End Try
        End Get
    End Property

    Public ReadOnly Property Month() As String
        Get
            Try
                ' Pads to two digits: March gives "03".
                If UseTakenDate Then
                    Return TakenDate.Month.ToString("00")
                Else
                    Return FileDate.Month.ToString("00")
                End If
            Catch ex As Exception
                Return "00"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Starts empty, which Hash treats as not yet computed.
    ''' </summary>
    Private sHash As String = ""
    Private sFullHash As String
    Public ReadOnly Property Hash() As String
        Get
            ' The hash is computed once and cached. An empty result, from a failed read or an
            ' empty file, is retried on the next access. The cached value is cleared when
            ' PicturePath is reassigned.
            If sHash.Length = 0 AndAlso PicturePath.Length > 0 Then
                ' Content reads each byte of the file as one Latin-1 character, so files with
                ' different bytes give different text and hashes.
                sHash = HashIt(Content(sPath))
            End If
            Return sHash
        End Get
    End Property
#End Region

#Region "Get Picture Info Sub"
    Public Sub GetPictureInfo(ByVal bGetEXIFInfo As Boolean)
        Try
            ' Without a stored existing path nothing is changed, and any exception is swallowed,
            ' so FileDate and the Exif values keep their previous contents.
            If PicturePath.Length > 0 AndAlso File.Exists(PicturePath) Then
                Dim tInfo As New FileInfo(PicturePath)

                Dim dtCreation As DateTime = tInfo.CreationTime
                Dim dtModified As DateTime = tInfo.LastWriteTime


                ' TotalSeconds is the whole length of the difference; created 10:02:00 and
                ' modified 10:00:00 gives 120 and takes the first branch.
                If dtCreation.Subtract(dtModified).TotalSeconds > 0 Then
                    ' The earlier of creation and last-write time becomes FileDate; equal times
                    ' take the creation branch.
                    FileDate = dtModified
                Else
                    FileDate = dtCreation 'if someone copied or moved lets use the original creation date as well a likley accurate mod. date
                End If
                ' Exif reading is optional because it loads the image from disk; GetEXIFTags
                ' reopens the file by its stored path.
                If bGetEXIFInfo Then
                    GetEXIFTags()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads Exif values from an image the caller already holds; FileDate and PicturePath are left
    ''' untouched and the bitmap is not disposed here.
    ''' </summary>
    Public Sub GetPictureInfo(ByRef tImage As Bitmap)
        Try
            GetEXIFTags(tImage)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Text form of the dimensions reported by clsEXIFHelper; Nothing until a GetEXIFTags call
    ''' succeeds.
    ''' </summary>
    Public ReadOnly Property ExifDimensions() As String
        Get
            Return sExifDimensions
        End Get
    End Property


    Private iPicWidth As Integer
    Public ReadOnly Property PictureWidth() As Integer
        Get
            Return iPicWidth
        End Get
    End Property

    Private iPicHeight As Integer
    Public ReadOnly Property PictureHeight() As Integer
        Get
            Return iPicHeight
        End Get
    End Property
#End Region

#Region "Functions"
    Public Function HashIt(ByVal sHashBase As String) As String
        ' Blank or whitespace-only input gives an empty string, which Hash treats as not computed,
        ' so a file holding only spaces never gets a cached hash.
        If sHashBase.Trim.Length = 0 Then
            Return ""
        End If

        Dim csp As New MD5CryptoServiceProvider
        Dim aData(0 To 0) As Byte
        Dim uStrem As New UTF8Encoding


        Try
            ' MD5 runs over the UTF-8 bytes of the text, so a Latin-1 character above 127 from
            ' Content becomes two bytes and the digest differs from the MD5 of the raw file; the
            ' 16-byte digest becomes 32 hex characters.
            aData = csp.ComputeHash(uStrem.GetBytes(sHashBase))
            csp.Dispose()
            Return ByteArrayToString(aData)
        Catch ex As Exception
            csp.Dispose()
            Return ""
        End Try
    End Function
    Public Function Content(ByVal sContentPath As String) As String
        Try
            If Not File.Exists(sContentPath) Then
                Throw New ApplicationException("File Missing")
            End If

            Dim sContent As String = ""


            Using fS As FileStream = File.Open(sContentPath, FileMode.Open, FileAccess.Read)
                ' The False argument turns off byte-order-mark detection, so a leading BOM is read
                ' as ordinary characters instead of switching the encoding, keeping one character
                ' per file byte.
                Dim sR As New StreamReader(fS, Encoding.GetEncoding(28591), False)
                sContent = sR.ReadToEnd()
                sR.Close()
                sR.Dispose()
                fS.Close()
                fS.Dispose()
            End Using

            Return sContent
        Catch ex As Exception
            ' A missing file and a read error both give an empty string, the same result as an
            ' empty file.
            Return ""
        End Try
    End Function
    Private Function ByteArrayToString(ByVal aInput() As Byte) As String
        Try
            Dim sZ As New StringBuilder

            For i As Integer = 0 To aInput.Length - 1
                ' Each byte becomes two uppercase hex digits, lowercased at the end: 171 gives
                ' "AB" and then "ab", and 10 gives "0a".
                sZ.Append(aInput(i).ToString("X2"))
            Next
            Return sZ.ToString.ToLower
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Constructor"
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets UseTakenDate before the path; a missing file leaves PicturePath empty. No file or Exif
    ''' data is read until GetPictureInfo is called.
    ''' </summary>
    Public Sub New(ByVal sNPath As String, ByVal bNUseTDate As Boolean)
        Try
            Me.UseTakenDate = bNUseTDate

            If File.Exists(sNPath) Then
                Me.PicturePath = sNPath
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetPictureDate()

    End Sub

#End Region

#Region "Private Properties"
    Public ReadOnly Property picName() As String
        Get
            ' Empty when no picture is set, so PlacementTag then contains only the date parts.
            If PicturePath.Length > 0 Then
                Return Path.GetFileName(PicturePath)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property PlacementTag() As String
        Get
            ' Concatenates year, month and file name and uppercases them: year 2015, month 03 and
            ' img_01.jpg give "201503IMG_01.JPG".
            Return (Year & Month & picName).ToUpper
        End Get
    End Property
#End Region

    Public Sub GetEXIFTags()
        Dim fs As IO.FileStream = Nothing
        Dim tPic As Bitmap = Nothing
        Try

            ' Uses the stored path directly; an empty or vanished path throws here and goes to the
            ' handler, so opening the stream first fails before any image is loaded.
            fs = IO.File.Open(sPath, IO.FileMode.Open, IO.FileAccess.Read)
            ' libgdiplus (Mono) reads the Exif PropertyItems only when the image is loaded from a file.
            tPic = DirectCast(Image.FromFile(fs.Name), Bitmap)

            ' Stores the raw value; PictureOrientation normalizes out-of-range values on read.
            shOrientation = clsEXIFHelper.PictureOrientation(tPic)
            Me.TakenDate = clsEXIFHelper.PictureTakenDate(tPic)


            Me.Title = clsEXIFHelper.PictureTitle(tPic)
            Me.Author = clsEXIFHelper.Author(tPic)

            sExifDimensions = clsEXIFHelper.PictureDimensions(tPic).ToString
            iPicWidth = clsEXIFHelper.PictureWidth(tPic)
            iPicHeight = clsEXIFHelper.PictureHeight(tPic)

            Me.Camera = clsEXIFHelper.Camera(tPic)
            Me.Model = clsEXIFHelper.Model(tPic)
            Me.ShutterSpeed = clsEXIFHelper.ShutterSpeed(tPic)
            Me.Aperture = clsEXIFHelper.Aperture(tPic)
            Me.ISO = clsEXIFHelper.ISO(tPic)
            Me.aFlashMode = clsEXIFHelper.FlashMode(tPic)
            Me.LightSource = clsEXIFHelper.LightSource(tPic)

            Me.FocalLength = clsEXIFHelper.FocalLength(tPic)
            Me.FocalLength35 = clsEXIFHelper.FocalLength35(tPic)


            Me.Contrast = clsEXIFHelper.Contrast(tPic)
            Me.WhiteBalance = clsEXIFHelper.WhiteBalance(tPic)
            Me.PictureDescription = clsEXIFHelper.PictureDescription(tPic)

            ' The bitmap is disposed before the stream is closed, releasing the file lock
            ' Image.FromFile holds.
            tPic.Dispose()
            tPic = Nothing
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
            ' On failure only orientation and TakenDate are reset; values already copied by this
            ' call or an earlier one stay, so a partly read image can leave mixed values.
            If Not IsNothing(tPic) Then
                tPic.Dispose()
                tPic = Nothing
            End If
            If Not IsNothing(fs) Then
                fs.Dispose()
            End If
            shOrientation = -1


            Me.TakenDate = Nothing

        End Try
    End Sub


    ''' <summary>
    ''' Set only by the GetEXIFTags overloads.
    ''' </summary>
    Private sExifDimensions As String
    ''' <summary>
    ''' Copies the same values as the parameterless overload from a bitmap the caller owns and
    ''' disposes.
    ''' </summary>
    Public Sub GetEXIFTags(ByVal tPic As Bitmap)
        Try

            shOrientation = clsEXIFHelper.PictureOrientation(tPic)
            Me.TakenDate = clsEXIFHelper.PictureTakenDate(tPic)


            Me.Title = clsEXIFHelper.PictureTitle(tPic)
            Me.Author = clsEXIFHelper.Author(tPic)
            sExifDimensions = clsEXIFHelper.PictureDimensions(tPic).ToString
            iPicWidth = clsEXIFHelper.PictureWidth(tPic)
            iPicHeight = clsEXIFHelper.PictureHeight(tPic)
            Me.Camera = clsEXIFHelper.Camera(tPic)
            Me.Model = clsEXIFHelper.Model(tPic)
            Me.ShutterSpeed = clsEXIFHelper.ShutterSpeed(tPic)
            Me.Aperture = clsEXIFHelper.Aperture(tPic)
            Me.ISO = clsEXIFHelper.ISO(tPic)
            Me.aFlashMode = clsEXIFHelper.FlashMode(tPic)
            Me.LightSource = clsEXIFHelper.LightSource(tPic)

            Me.FocalLength = clsEXIFHelper.FocalLength(tPic)
            Me.FocalLength35 = clsEXIFHelper.FocalLength35(tPic)


            Me.Contrast = clsEXIFHelper.Contrast(tPic)
            Me.WhiteBalance = clsEXIFHelper.WhiteBalance(tPic)
            Me.PictureDescription = clsEXIFHelper.PictureDescription(tPic)

        Catch ex As Exception

            ' As in the file-based overload, only orientation and TakenDate are reset when any
            ' read throws.
            shOrientation = -1


            Me.TakenDate = Nothing

        End Try
    End Sub
End Class
