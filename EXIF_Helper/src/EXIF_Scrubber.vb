Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging

Public Class EXIF_Scrubber

    ''' <summary>
    ''' Copies a JPEG byte for byte, leaving out the APPn segments right after the start-of-image
    ''' marker, and returns sTarget. Any exception is rethrown after both streams are closed, so the
    ''' target can be left partly written.
    ''' </summary>
    Public Shared Function JPEG_ExifScrub(ByVal sSource As String, ByVal sTarget As String) As String
        Dim by(1) As Byte
        Dim fileIN As FileStream
        Dim fileOUT As FileStream
        Try
            ' Case is ignored because opening the target with FileMode.Create would empty the
            ' source before it is read when both name the same file.
            If sSource.ToLower = sTarget.ToLower Then
                Throw New ArgumentException("Source and Target Files Are The Same (9)")
            End If
            fileIN = File.Open(sSource, FileMode.Open, FileAccess.Read)
            fileOUT = File.Open(sTarget, FileMode.Create, FileAccess.Write)

            by(0) = fileIN.ReadByte
            by(1) = fileIN.ReadByte

            ' Leading segments are skipped only after the SOI marker FF D8. FF D8 is then written
            ' in every case, and copying resumes from the current read position.
            If ((by(0) = &HFF) And (by(1) = &HD8)) Then
                SkipExifSection(fileIN)
            End If
            fileOUT.WriteByte(&HFF)
            fileOUT.WriteByte(&HD8)
            '' copy fileIN to fileOUT 
            Dim boBuff(4095) As Byte
            Dim inDex As Integer
            ' Read returns the count it actually filled, so the final partial block is written
            ' with only that many bytes, and 0 ends the loop.
            inDex = fileIN.Read(boBuff, 0, boBuff.Length)
            Do While inDex > 0
                fileOUT.Write(boBuff, 0, inDex)
                inDex = fileIN.Read(boBuff, 0, boBuff.Length)
            Loop
            fileIN.Close()
            fileOUT.Close()
            fileIN.Dispose()
            fileOUT.Dispose()

            Return sTarget

        Catch ex As Exception
            If Not IsNothing(fileIN) Then
                fileIN.Close()
                fileIN.Dispose()
            End If
            If Not IsNothing(fileOUT) Then
                fileOUT.Close()
                fileOUT.Dispose()
            End If
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Dispatches on iImgType using the exifBasicInfo constants. Returns sTarget on success and
    ''' otherwise a message string, including the text of any caught exception, so callers must tell
    ''' a path apart from an error text.
    ''' </summary>
    Public Shared Function ScrubEXIF(ByVal sSource As String, ByVal sTarget As String, ByVal iImgType As Integer) As String
        Try
            Dim bmpTemp As Bitmap
            Dim bmpOrig As Bitmap
            Dim bmpGraphic As Graphics
            Dim fileIN As FileStream
            Select Case iImgType
                Case exifBasicInfo.IMAGE_JPG
                    Return JPEG_ExifScrub(sSource, sTarget)
                Case exifBasicInfo.IMAGE_PNG
                    ' The PNG, TIFF and WMF branches differ only in save format and message. Each
                    ' draws the decoded image onto a new bitmap of the same size and pixel format,
                    ' which carries the pixels but not the source's property items.
                    fileIN = File.Open(sSource, FileMode.Open, FileAccess.Read)
                    bmpOrig = Image.FromStream(fileIN)
                    bmpTemp = New Bitmap(bmpOrig.Width, bmpOrig.Height, bmpOrig.PixelFormat)
                    ' Graphics.FromImage throws for indexed pixel formats, and that exception
                    ' comes back as the returned message.
                    bmpGraphic = Graphics.FromImage(bmpTemp)
                    bmpGraphic.DrawImage(bmpOrig, New Point(0, 0))
                    ' The stream stays open until after DrawImage, since an image from FromStream
                    ' needs its stream while in use.
                    fileIN.Close()
                    bmpOrig.Dispose()
                    bmpTemp.Save(sTarget, ImageFormat.Png)
                    If File.Exists(sTarget) Then
                        Return sTarget
                    Else
                        Return "EXIF Record Removal Failed (64)"
                    End If
                Case exifBasicInfo.IMAGE_TIF
                    fileIN = File.Open(sSource, FileMode.Open, FileAccess.Read)
                    bmpOrig = Image.FromStream(fileIN)
                    bmpTemp = New Bitmap(bmpOrig.Width, bmpOrig.Height, bmpOrig.PixelFormat)
                    bmpGraphic = Graphics.FromImage(bmpTemp)
                    bmpGraphic.DrawImage(bmpOrig, New Point(0, 0))
                    fileIN.Close()
                    bmpOrig.Dispose()
                    bmpTemp.Save(sTarget, ImageFormat.Tiff)
                    If File.Exists(sTarget) Then
                        Return sTarget
                    Else
                        Return "EXIF Record Removal Failed (78)"
                    End If
                Case exifBasicInfo.IMAGE_WMF
                    fileIN = File.Open(sSource, FileMode.Open, FileAccess.Read)
                    bmpOrig = Image.FromStream(fileIN)
                    bmpTemp = New Bitmap(bmpOrig.Width, bmpOrig.Height, bmpOrig.PixelFormat)
                    bmpGraphic = Graphics.FromImage(bmpTemp)
                    bmpGraphic.DrawImage(bmpOrig, New Point(0, 0))
                    fileIN.Close()
                    bmpOrig.Dispose()
                    bmpTemp.Save(sTarget, ImageFormat.Wmf)
                    If File.Exists(sTarget) Then
                        Return sTarget
                    Else
                        Return "EXIF Record Removal Failed (93)"
                    End If
                Case Else
                    Return "Image Type Not Supported"
            End Select
        Catch ex As Exception
            Return ex.Message()
        End Try
    End Function


    ''' <summary>
    ''' Expects the stream just past FF D8 and leaves it at the first marker that is not APPn.
    ''' </summary>
    Private Shared Sub SkipExifSection(ByVal strmIN As FileStream)
        Try
            Dim by(1) As Byte
            Dim iLength As Integer
            Dim inDex As Integer
            by(0) = strmIN.ReadByte
            by(1) = strmIN.ReadByte

            ' FF E0 to FF EF are APP0 to APP15, so JFIF and Exif headers both go.
            While (by(0) = &HFF) And (by(1) >= &HE0) And (by(1) <= &HEF)
                '' we found an EXIF block, skip it 
                '' get length of block 
                iLength = strmIN.ReadByte '' first byte is upper byte
                iLength = iLength << 8
                iLength = iLength Or strmIN.ReadByte

                '' skip the block content. 
                '' unless length was less than 3 
                For inDex = 0 To iLength - 3
                    ' The big-endian length counts its own two bytes, so this runs iLength - 2
                    ' times. For FF E1 00 10, iLength is 16 and 14 payload bytes are skipped.
                    strmIN.ReadByte()
                Next
                '' read the next 2 bytes for the next loop 
                by(0) = strmIN.ReadByte()
                ' When these two bytes end the loop, Position is moved back 2 so the copy starts
                ' at this marker.
                by(1) = strmIN.ReadByte()
            End While
            '' this is the real first byte 
            strmIN.Position -= 2

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
