' Reads the Exif tags of a photo and writes photos with their Exif block kept.
' Readers take a decoded Bitmap and read only its PropertyItems; they never throw and never dispose it.
' Writers put the Exif block into the JPEG file themselves (Image.Save writes none under Mono):
' the picture is encoded with System.Drawing, the source's Exif APP1 segment is copied in, and the
' changed tags are set with TagLib#.
Public Class clsEXIFHelper

    ''' <summary>
    ''' Explicit values start at 1, so a zero-initialised variable of this type holds neither
    ''' member.
    ''' </summary>
    Public Enum DateChangeType
        dtAddTime = 1
        dtChangeDate = 2
    End Enum

    ' IJG base luminance quantisation table (quality 50)
    Private Shared ReadOnly aBaseLuminance As Integer() = {
        16, 11, 10, 16, 24, 40, 51, 61, 12, 12, 14, 19, 26, 58, 60, 55,
        14, 13, 16, 24, 40, 57, 69, 56, 14, 17, 22, 29, 51, 87, 80, 62,
        18, 22, 37, 56, 68, 109, 103, 77, 24, 35, 55, 64, 81, 104, 113, 92,
        49, 64, 78, 87, 103, 121, 120, 101, 72, 92, 95, 98, 112, 100, 103, 99}

#Region "Readers"

    ''' <summary>
    ''' Returns Nothing instead of throwing for an absent tag, an empty value or any read failure,
    ''' so every reader can treat Nothing as "not set". The PropertyIdList check comes first so that
    ''' a missing ID is answered without calling GetPropertyItem.
    ''' </summary>
    Private Shared Function GetProperty(ByVal img As Image, ByVal iID As Integer) As PropertyItem
        Try
            If Array.IndexOf(img.PropertyIdList, iID) < 0 Then Return Nothing
            Dim oProp As PropertyItem = img.GetPropertyItem(iID)
            If oProp.Value Is Nothing OrElse oProp.Value.Length = 0 Then Return Nothing
            Return oProp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Decodes the bytes as UTF-8 and strips NULs and spaces from both ends, so an absent tag and a
    ''' tag holding only padding both give "".
    ''' </summary>
    Private Shared Function GetAscii(ByVal img As Image, ByVal iID As Integer) As String
        Dim oProp As PropertyItem = GetProperty(img, iID)
        If oProp Is Nothing Then Return ""
        Return System.Text.Encoding.UTF8.GetString(oProp.Value).Trim(ChrW(0), " "c)
    End Function

    ' libgdiplus hands the values over in the file's byte order (Windows GDI+ always little-endian):
    ' ResolutionUnit (1 to 3) with its first byte 0 and its second not tells a big-endian ("MM") file
    Private Shared Function IsBigEndian(ByVal img As Image) As Boolean
        ' Tag 0x128 holds a SHORT from 1 to 3, so its high byte is 0. Read little-endian the bytes
        ' look like 02 00, read big-endian like 00 02, and only the second pattern returns True.
        Dim oProp As PropertyItem = GetProperty(img, &H128)
        Return oProp IsNot Nothing AndAlso oProp.Value.Length >= 2 AndAlso oProp.Value(0) = 0 AndAlso oProp.Value(1) <> 0
    End Function

    ' The property's value as numbers of iSize bytes each, little-endian for BitConverter
    Private Shared Function Ordered(ByVal img As Image, ByVal oProp As PropertyItem, ByVal iSize As Integer) As Byte()
        ' Works on a copy, so the PropertyItem's own bytes stay as read. Each iSize-byte group is
        ' reversed in place: with iSize 2, the big-endian bytes 00 02 become 02 00, which
        ' BitConverter reads as 2. A value shorter than iSize is left as it is.
        Dim bValue As Byte() = CType(oProp.Value.Clone, Byte())
        If IsBigEndian(img) Then
            For iPos As Integer = 0 To bValue.Length - iSize Step iSize
                Array.Reverse(bValue, iPos, iSize)
            Next
        End If
        Return bValue
    End Function

    ' SHORT, LONG or SLONG value; -1 when absent
    Private Shared Function GetNumber(ByVal img As Image, ByVal iID As Integer) As Long
        Dim oProp As PropertyItem = GetProperty(img, iID)
        If oProp Is Nothing Then Return -1
        ' Only the first number of the value is read. The cases are the Exif type codes BYTE (1),
        ' SHORT (3), LONG (4) and SLONG (9); any other type gives -1, like an absent tag.
        Select Case oProp.Type
            Case 3 : Return BitConverter.ToUInt16(Ordered(img, oProp, 2), 0)
            Case 4 : Return BitConverter.ToUInt32(Ordered(img, oProp, 4), 0)
            Case 9 : Return BitConverter.ToInt32(Ordered(img, oProp, 4), 0)
            Case 1 : Return oProp.Value(0)
        End Select
        Return -1
    End Function

    ' RATIONAL value; -1 when absent or its denominator is 0
    Private Shared Function GetRational(ByVal img As Image, ByVal iID As Integer) As Double
        Dim oProp As PropertyItem = GetProperty(img, iID)
        ' A RATIONAL is two 4-byte numbers, numerator then denominator, so fewer than 8 bytes
        ' cannot hold one.
        If oProp Is Nothing OrElse oProp.Value.Length < 8 Then Return -1
        Dim bValue As Byte() = Ordered(img, oProp, 4)
        Dim dDen As Double = BitConverter.ToUInt32(bValue, 4)
        If dDen = 0 Then Return -1
        ' Type 10 is the signed SRATIONAL, read with both halves signed. Other types are read
        ' unsigned: numerator 1 and denominator 250 give 0.004.
        If oProp.Type = 10 Then Return BitConverter.ToInt32(bValue, 0) / BitConverter.ToInt32(bValue, 4)
        Return BitConverter.ToUInt32(bValue, 0) / dDen
    End Function

    Private Shared Function FormatNumber(ByVal dValue As Double, ByVal sUnit As String) As String
        ' Negative values are how the number readers report absence, so they become "". Other
        ' values are rounded to one decimal with a dot separator: 4.56 with "mm" gives "4.6mm".
        If dValue < 0 Then Return ""
        Return Math.Round(dValue, 1).ToString(Globalization.CultureInfo.InvariantCulture) & sUnit
    End Function

    Public Shared Function PictureTakenDate(ByVal img As Image) As Date
        Dim dTaken As Date
        ' The tag must match this exact pattern in the invariant culture. Anything else, including
        ' an absent tag, yields the default Date value, which exifBasicInfo treats as no date.
        If Date.TryParseExact(GetAscii(img, &H9003), "yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dTaken) Then
            Return dTaken
        End If
        Return New Date
    End Function

    Public Shared Function Author(ByVal img As Image) As String
        Return GetAscii(img, &H13B)
    End Function

    Public Shared Function PictureTitle(ByVal img As Image) As String
        ' The ASCII title tag wins. Only when it is empty is 0x9C9B tried, and its bytes are
        ' decoded as UTF-16 little-endian (Encoding.Unicode).
        Dim sTitle As String = GetAscii(img, &H320)
        If sTitle.Length > 0 Then Return sTitle
        Dim oProp As PropertyItem = GetProperty(img, &H9C9B)
        If oProp Is Nothing Then Return ""
        Return System.Text.Encoding.Unicode.GetString(oProp.Value).Trim(ChrW(0), " "c)
    End Function

    Public Shared Function PictureDescription(ByVal img As Image) As String
        Return GetAscii(img, &H10E)
    End Function

    Public Shared Function Orientation(ByVal img As Image) As Integer
        ' Returns -1 when the tag is absent or of an unread type; exifBasicInfo.ExifOrientation
        ' turns anything outside 1 to 8 into -1.
        Return CInt(GetNumber(img, &H112))
    End Function

    Public Shared Function PictureOrientation(ByVal img As Image) As Short
        Return CShort(GetNumber(img, &H112))
    End Function

    Public Shared Function EquipMake(ByVal img As Image) As String
        Return GetAscii(img, &H10F)
    End Function

    Public Shared Function Camera(ByVal img As Image) As String
        Return EquipMake(img)
    End Function

    Public Shared Function EquipModel(ByVal img As Image) As String
        Return GetAscii(img, &H110)
    End Function

    Public Shared Function Model(ByVal img As Image) As String
        Return EquipModel(img)
    End Function

    Public Shared Function LensModel(ByVal img As Image) As String
        Return GetAscii(img, &HA434)
    End Function

    Public Shared Function FocalLength(ByVal img As Image) As String
        Return FormatNumber(GetRational(img, &H920A), "mm")
    End Function

    Public Shared Function FocalLength35(ByVal img As Image) As String
        ' Read with GetNumber rather than GetRational, so the value has no fractional part before
        ' formatting.
        Return FormatNumber(GetNumber(img, &HA405), "mm")
    End Function

    Public Shared Function ShutterSpeed(ByVal img As Image) As String
        Dim dTime As Double = GetRational(img, &H829A)
        ' Exposure times below one second are shown as a reciprocal, so 0.004 gives "1/250s".
        ' Times of one second or longer go through FormatNumber, and -1 gives "".
        If dTime > 0 AndAlso dTime < 1 Then Return "1/" & Math.Round(1 / dTime).ToString(Globalization.CultureInfo.InvariantCulture) & "s"
        Return FormatNumber(dTime, "s")
    End Function

    Public Shared Function Aperture(ByVal img As Image) As String
        Return FormatNumber(GetRational(img, &H829D), "")
    End Function

    Public Shared Function ISO(ByVal img As Image) As String
        Return FormatNumber(GetNumber(img, &H8827), "")
    End Function

    ' The Flash tag's bits, least significant first
    Public Shared Function FlashMode(ByVal img As Image) As BitArray
        Dim oProp As PropertyItem = GetProperty(img, &H9209)
        If oProp Is Nothing Then Return Nothing
        ' The bytes pass through Ordered in 2-byte groups, so for a SHORT value bit 0 of the
        ' BitArray is the tag's least significant bit in either byte order. Nothing is returned
        ' when the tag is absent.
        Return New BitArray(Ordered(img, oProp, 2))
    End Function

    Private Shared Function ValueName(ByVal img As Image, ByVal iID As Integer, ByVal cNames As Dictionary(Of Long, String)) As String
        Dim sName As String = ""
        ' TryGetValue leaves sName Nothing on a miss, which includes the -1 of an absent tag, and
        ' the If turns both into "".
        cNames.TryGetValue(GetNumber(img, iID), sName)
        Return If(sName, "")
    End Function

    Public Shared Function LightSource(ByVal img As Image) As String
        Return ValueName(img, &H9208, New Dictionary(Of Long, String) From {
            {0, "Unknown"}, {1, "Daylight"}, {2, "Fluorescent"}, {3, "Tungsten"}, {4, "Flash"},
            {9, "Fine weather"}, {10, "Cloudy weather"}, {11, "Shade"}, {12, "Daylight fluorescent"},
            {13, "Day white fluorescent"}, {14, "Cool white fluorescent"}, {15, "White fluorescent"},
            {16, "Warm white fluorescent"}, {17, "Standard light A"}, {18, "Standard light B"},
            {19, "Standard light C"}, {20, "D55"}, {21, "D65"}, {22, "D75"}, {23, "D50"},
            {24, "ISO studio tungsten"}, {255, "Other light source"}})
    End Function

    Public Shared Function Contrast(ByVal img As Image) As String
        Return ValueName(img, &HA408, New Dictionary(Of Long, String) From {{0, "Normal"}, {1, "Soft"}, {2, "Hard"}})
    End Function

    Public Shared Function WhiteBalance(ByVal img As Image) As String
        Return ValueName(img, &HA403, New Dictionary(Of Long, String) From {{0, "Auto"}, {1, "Manual"}})
    End Function

    Public Shared Function PictureDimensions(ByVal img As Image) As Size
        Dim lWidth As Long = GetNumber(img, &HA002)
        Dim lHeight As Long = GetNumber(img, &HA003)
        ' Either dimension absent (-1) or beyond Integer range gives Size.Empty rather than a
        ' partial size.
        If lWidth < 0 OrElse lHeight < 0 OrElse lWidth > Integer.MaxValue OrElse lHeight > Integer.MaxValue Then Return Size.Empty
        Return New Size(CInt(lWidth), CInt(lHeight))
    End Function

    Public Shared Function PictureWidth(ByVal img As Image) As Integer
        ' The width comes from the decoded bitmap, not from Exif. A failing read, such as on a
        ' disposed image, gives 0.
        Try
            Return img.Width
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Shared Function PictureHeight(ByVal img As Image) As Integer
        Try
            Return img.Height
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "Quality and dates"

    ' Key: the sum of the IJG luminance table scaled for quality q; value: q
    Public Shared Function JpegQualityTable() As SortedDictionary(Of Integer, Integer)
        Dim cTable As New SortedDictionary(Of Integer, Integer)
        For iQuality As Integer = 1 To 100
            ' This is the IJG scale: below 50 it is 5000/q, from 50 up it is 200-2q. So q 25 gives
            ' 200, q 50 gives 100, q 75 gives 50 and q 100 gives 0.
            Dim iScale As Integer = If(iQuality < 50, 5000 \ iQuality, 200 - iQuality * 2)
            Dim iSum As Integer = 0
            For Each iBase As Integer In aBaseLuminance
                ' Each entry is scaled with rounding and clamped to 1..255. At q 50 the table is
                ' unchanged; at q 75 the first entry 16 becomes (800+50)\100 = 8; at q 100 every
                ' entry becomes 1, so the sum is 64.
                iSum += Math.Min(255, Math.Max(1, (iBase * iScale + 50) \ 100))
            Next
            ' Several qualities can share a sum where the clamps bite. The loop runs upward, so
            ' the lowest of those qualities keeps the key.
            If Not cTable.ContainsKey(iSum) Then cTable.Add(iSum, iQuality)
        Next
        Return cTable
    End Function

    ' The nearest quality for the image's luminance table (0x5090); 100 when there is none
    Public Shared Function GetJPEGQuality(ByVal img As Image, ByVal cTable As SortedDictionary(Of Integer, Integer)) As Integer
        Try
            Dim oProp As PropertyItem = GetProperty(img, &H5090)
            If oProp Is Nothing OrElse cTable Is Nothing OrElse cTable.Count = 0 Then Return 100
            ' Treats the value as 2-byte entries and sums each 16-bit number; a trailing odd byte
            ' is ignored.
            Dim bValue As Byte() = Ordered(img, oProp, 2)
            Dim iSum As Integer = 0
            For iPos As Integer = 0 To bValue.Length - 2 Step 2
                iSum += BitConverter.ToUInt16(bValue, iPos)
            Next
            ' Picks the key nearest the sum, so a sum of 64 maps to quality 100. OrderBy is stable
            ' and the table enumerates in ascending key order, so on a tie the smaller key wins.
            Return cTable.OrderBy(Function(kv) Math.Abs(kv.Key - iSum)).First.Value
        Catch ex As Exception
            ' Any failure gives 100, so a re-encode then uses the highest quality.
            Return 100
        End Try
    End Function

    Public Shared Function FormatDateToEXIF(ByVal dDate As Date) As String
        ' Produces the pattern PictureTakenDate parses, so a written date reads back unchanged to
        ' the second.
        Return dDate.ToString("yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Writers"

    ' Turns the picture 90 degrees clockwise (TransformRotate90) or counter-clockwise (TransformRotate270)
    Public Shared Function RotateSynchJPEG(ByVal sSource As String, ByVal sTarget As String, ByVal eRotation As EncoderValue, ByVal bOverwrite As Boolean) As Boolean
        Try
            ' Checked before anything is read, so with bOverwrite False an existing target is left
            ' untouched and False is returned.
            If File.Exists(sTarget) AndAlso Not bOverwrite Then Return False
            Dim bSource As Byte() = File.ReadAllBytes(sSource)
            Using ms As New MemoryStream(bSource), bmp As New Bitmap(ms)
                ' The quality is measured before rotating, so the re-encode follows the source's
                ' compression as nearly as the table allows.
                Dim iQuality As Integer = GetJPEGQuality(bmp, JpegQualityTable())
                Select Case eRotation
                    Case EncoderValue.TransformRotate90 : bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    Case EncoderValue.TransformRotate270 : bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
                    ' Any other EncoderValue returns False before anything is written.
                    Case Else : Return False
                End Select
                ' The Exif block is copied from the unrotated source bytes. SynchTags then sets
                ' Orientation 1 and the rotated size, so a 4000x3000 source gets width 3000 and
                ' height 4000.
                Return WriteJPEG(sTarget, EncodeJPEG(bmp, iQuality), bSource, SynchTags(bmp))
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Sets Orientation to 1 and the Exif dimensions to the decoded size; the picture is not changed
    Public Shared Function SynchEXIF(ByVal sSource As String, ByVal sTarget As String, ByVal bOverwrite As Boolean) As Boolean
        Try
            If File.Exists(sTarget) AndAlso Not bOverwrite Then Return False
            Dim bSource As Byte() = File.ReadAllBytes(sSource)
            Using ms As New MemoryStream(bSource), bmp As New Bitmap(ms)
                ' The source bytes are written as they are, with no re-encode and no copied
                ' segment; only the three synch tags change, taken from the decoded size.
                Return WriteJPEG(sTarget, bSource, Nothing, SynchTags(bmp))
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function SetDateTaken(ByVal sSource As String, ByVal sTarget As String, ByVal bOverwrite As Boolean, ByVal dTaken As Date) As Boolean
        ' The ID is at least 0x8000, so WriteJPEG puts the formatted text into the Exif sub-IFD as
        ' an ASCII entry.
        Return SetTags(sSource, sTarget, bOverwrite, New Dictionary(Of Integer, Object) From {{&H9003, FormatDateToEXIF(dTaken)}})
    End Function

    Public Shared Function SetTitleDescription(ByVal sSource As String, ByVal sTarget As String, ByVal bOverwrite As Boolean, ByVal sTitle As String, ByVal sDescription As String) As Boolean
        ' Both IDs are below 0x8000, so both go to the main IFD as ASCII entries; an empty string
        ' is still written.
        Return SetTags(sSource, sTarget, bOverwrite, New Dictionary(Of Integer, Object) From {{&H320, sTitle}, {&H10E, sDescription}})
    End Function

    Public Shared Function SetAuthor(ByVal sSource As String, ByVal sTarget As String, ByVal bOverwrite As Boolean, ByVal sAuthor As String) As Boolean
        Return SetTags(sSource, sTarget, bOverwrite, New Dictionary(Of Integer, Object) From {{&H13B, sAuthor}})
    End Function

    ' Encodes bmp as JPEG at iQuality over sTarget, keeping the Exif block of the photo already there
    Public Shared Function SaveJpegPhoto(ByVal bmp As Bitmap, ByVal sTarget As String, ByVal bOverwrite As Boolean, ByVal iQuality As Integer) As Boolean
        Try
            If File.Exists(sTarget) AndAlso Not bOverwrite Then Return False
            ' The target's current bytes are read before they are overwritten, so its Exif segment
            ' can be copied into the new encoding. When there is no target yet, the new file gets
            ' no copied Exif.
            Dim bExif As Byte() = If(File.Exists(sTarget), File.ReadAllBytes(sTarget), Nothing)
            ' The empty tag set makes WriteJPEG return after its first write, so TagLib# is not
            ' involved.
            Return WriteJPEG(sTarget, EncodeJPEG(bmp, iQuality), bExif, New Dictionary(Of Integer, Object))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Function SetTags(ByVal sSource As String, ByVal sTarget As String, ByVal bOverwrite As Boolean, ByVal cTags As Dictionary(Of Integer, Object)) As Boolean
        Try
            If File.Exists(sTarget) AndAlso Not bOverwrite Then Return False
            Return WriteJPEG(sTarget, File.ReadAllBytes(sSource), Nothing, cTags)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Function SynchTags(ByVal bmp As Bitmap) As Dictionary(Of Integer, Object)
        ' The value types choose the entry kinds in WriteJPEG: UShort gives a SHORT Orientation,
        ' UInteger gives LONG dimensions.
        Return New Dictionary(Of Integer, Object) From {{&H112, CUShort(1)}, {&HA002, CUInt(bmp.Width)}, {&HA003, CUInt(bmp.Height)}}
    End Function

    Private Shared Function EncodeJPEG(ByVal bmp As Image, ByVal iQuality As Integer) As Byte()
        ' First throws when no JPEG encoder is installed; every caller catches the exception and
        ' returns False.
        Dim oCodec As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
        Using oParams As New EncoderParameters(1), ms As New MemoryStream
            oParams.Param(0) = New EncoderParameter(Encoder.Quality, CLng(iQuality))
            bmp.Save(ms, oCodec, oParams)
            Return ms.ToArray
        End Using
    End Function

    ' Writes bJpeg to sTarget with the Exif APP1 segment of bExifFrom put in (when given), then sets cTags:
    ' String as ASCII, UShort as SHORT, UInteger as LONG; IDs from 0x8000 go to the Exif sub-IFD.
    ' TagLib# reads the tags; they are rendered little-endian here, because TagLib# saves a JPEG's Exif
    ' big-endian and libgdiplus hands PropertyItem values over in the file's byte order.
    Private Shared Function WriteJPEG(ByVal sTarget As String, ByVal bJpeg As Byte(), ByVal bExifFrom As Byte(), ByVal cTags As Dictionary(Of Integer, Object)) As Boolean
        ' FindExif returns -1 for a source without an Exif segment, and bJpeg is then written with
        ' nothing copied in.
        If bExifFrom IsNot Nothing AndAlso FindExif(bExifFrom) >= 0 Then
            Dim iPos As Integer = FindExif(bExifFrom)
            ' The source segment is cut from its marker through its stated length. PutExif puts it
            ' in place of bJpeg's own segment, or after SOI and APP0 when bJpeg has none.
            bJpeg = PutExif(bJpeg, bExifFrom.Skip(iPos).Take(SegmentLength(bExifFrom, iPos)).ToArray)
        End If
        ' Written first because TagLib# reads the target from its path. The copied tags are
        ' therefore kept, and cTags only adds to or changes them.
        File.WriteAllBytes(sTarget, bJpeg)
        If cTags.Count = 0 Then Return True
        Dim bTiff As Byte()
        Using oFile As TagLib.Image.File = CType(TagLib.File.Create(sTarget, "image/jpeg", TagLib.ReadStyle.None), TagLib.Image.File)
            ' True creates the TIFF IFD tag when the file has none.
            Dim oTag As TagLib.IFD.IFDTag = CType(oFile.GetTag(TagLib.TagTypes.TiffIFD, True), TagLib.IFD.IFDTag)
            For Each kvTag As KeyValuePair(Of Integer, Object) In cTags
                ' IDs from 0x8000 go to the Exif sub-IFD and the others to the main IFD: 0x9003
                ' lands in ExifIFD, 0x112 in Structure.
                Dim oIFD As TagLib.IFD.IFDStructure = If(kvTag.Key >= &H8000, oTag.ExifIFD, oTag.Structure)
                Dim uID As UShort = CUShort(kvTag.Key)
                If TypeOf kvTag.Value Is UShort Then
                    oIFD.SetEntry(0, New TagLib.IFD.Entries.ShortIFDEntry(uID, CUShort(kvTag.Value)))
                ElseIf TypeOf kvTag.Value Is UInteger Then
                    oIFD.SetEntry(0, New TagLib.IFD.Entries.LongIFDEntry(uID, CUInt(kvTag.Value)))
                Else
                    ' Any value that is neither UShort nor UInteger is converted with CStr and
                    ' written as ASCII.
                    oIFD.SetEntry(0, New TagLib.IFD.Entries.StringIFDEntry(uID, CStr(kvTag.Value)))
                End If
            Next
            ' False asks for a little-endian render, and 8 is the offset of the first IFD after
            ' the TIFF header. Only the rendered bytes leave the Using block; the file TagLib#
            ' opened is never saved.
            bTiff = New TagLib.IFD.IFDRenderer(False, oTag.Structure, 8).Render().Data
        End Using
        ' The segment length counts its own 2 length bytes, the 6-byte identifier FindExif looks
        ' for and the 8-byte TIFF header, plus the rendered IFDs. 1000 bytes of IFDs give 1016.
        Dim iLength As Integer = 2 + 6 + 8 + bTiff.Length
        ' The length field has 16 bits. A larger block returns False, and the target keeps what
        ' was written above.
        If iLength > &HFFFF Then Return False
        ' The two length bytes are big-endian, as JPEG segment lengths are: 1016 gives 03 F8. The
        ' TIFF header that follows matches the little-endian render and the IFD offset 8.
        Dim bHeader As Byte() = {&HFF, &HE1, CByte(iLength >> 8), CByte(iLength And &HFF), &H45, &H78, &H69, &H66, 0, 0, &H49, &H49, &H2A, 0, 8, 0, 0, 0}
        ' PutExif works on bJpeg again, so the new segment replaces the one copied in above and
        ' the file ends up with a single Exif segment.
        File.WriteAllBytes(sTarget, PutExif(bJpeg, bHeader.Concat(bTiff).ToArray))
        Return True
    End Function

    ' The position of a JPEG's Exif APP1 segment, -1 when it has none
    Private Shared Function FindExif(ByVal bJpeg As Byte()) As Integer
        ' Starts past the 2-byte SOI and walks from segment to segment. It stops at the start of
        ' scan (0xDA), at a byte that is not 0xFF, or when fewer than 10 bytes remain for marker,
        ' length and identifier.
        Dim iPos As Integer = 2
        Do While iPos + 10 <= bJpeg.Length AndAlso bJpeg(iPos) = &HFF AndAlso bJpeg(iPos + 1) <> &HDA
            ' The 6-byte identifier sits after the 2 marker bytes and the 2 length bytes.
            If bJpeg(iPos + 1) = &HE1 AndAlso System.Text.Encoding.ASCII.GetString(bJpeg, iPos + 4, 6) = "Exif" & ChrW(0) & ChrW(0) Then Return iPos
            iPos += SegmentLength(bJpeg, iPos)
        Loop
        Return -1
    End Function

    ' A segment's length with its marker
    Private Shared Function SegmentLength(ByVal bJpeg As Byte(), ByVal iPos As Integer) As Integer
        ' The stored length is big-endian and counts itself but not the marker, hence the 2 added:
        ' FF E1 01 00 gives 2 + 256 + 0 = 258.
        Return 2 + bJpeg(iPos + 2) * 256 + bJpeg(iPos + 3)
    End Function

    ' bJpeg with its Exif segment replaced by bSegment; put after SOI (and a JFIF APP0) when it had none
    Private Shared Function PutExif(ByVal bJpeg As Byte(), ByVal bSegment As Byte()) As Byte()
        Dim iPos As Integer = FindExif(bJpeg)
        Dim iOld As Integer = 0
        If iPos >= 0 Then
            iOld = SegmentLength(bJpeg, iPos)
        Else
            ' With no Exif segment, an APP0 directly after SOI is kept in front of the new
            ' segment; otherwise the segment goes right after SOI at position 2. At least 4 bytes
            ' are needed here.
            iPos = If(bJpeg(2) = &HFF AndAlso bJpeg(3) = &HE0, 2 + SegmentLength(bJpeg, 2), 2)
        End If
        ' With iOld 0 nothing is removed, so insertion and replacement share this one splice.
        Return bJpeg.Take(iPos).Concat(bSegment).Concat(bJpeg.Skip(iPos + iOld)).ToArray
    End Function

#End Region

End Class
