' Stand-in for the ExifUtils library (ExifUtils.Exif.ExifProperty): only the members Photo Helper uses.
Imports System.Collections.Generic
Imports System.Text

Namespace Exif

    ''' <summary>
    ''' One Exif entry: its tag number, its field type and its value.
    ''' </summary>
    Public Class ExifProperty

        Private Shared dicNames As Dictionary(Of Integer, String)

        Public Property ID As Integer
        Public Property Type As ExifType
        ''' <summary>
        ''' Nothing when there is no value; a String for Ascii; a scalar (Byte, UShort, UInteger,
        ''' Integer) when the count is 1, else an array of them. Rationals are always an array of
        ''' numerator, denominator pairs: UInteger() for URational, Integer() for Rational.
        ''' </summary>
        Public Property Value As Object

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The tag's name, or "Exif_0x" and its hex number for a tag without one.
        ''' </summary>
        Public ReadOnly Property DisplayName As String
            Get
                Dim sName As String = Nothing
                If TagNames.TryGetValue(ID, sName) Then Return sName
                Return "Exif_0x" & ID.ToString("X4")
            End Get
        End Property

        ''' <summary>
        ''' The value as text, "" when there is none.
        ''' </summary>
        Public ReadOnly Property DisplayValue As String
            Get
                If Value Is Nothing Then Return ""
                If TypeOf Value Is String Then Return CStr(Value)
                Select Case ID
                    Case ExifTag.Fnumber35mm
                        Return Value.ToString & " mm"
                    Case ExifTag.LightSource
                        Return ValueName(Value, "0:Unknown|1:Daylight|2:Fluorescent|3:Tungsten|4:Flash|9:Fine weather|10:Cloudy weather|11:Shade|12:Daylight fluorescent|13:Day white fluorescent|14:Cool white fluorescent|15:White fluorescent|17:Standard light A|18:Standard light B|19:Standard light C|20:D55|21:D65|22:D75|23:D50|24:ISO studio tungsten|255:Other")
                    Case ExifTag.Contrast
                        Return ValueName(Value, "0:Normal|1:Soft|2:Hard")
                    Case ExifTag.WhiteBalance
                        Return ValueName(Value, "0:Auto|1:Manual")
                End Select
                Select Case Type
                    Case ExifType.URational, ExifType.Rational
                        Dim oParts As Array = CType(Value, Array)
                        Dim sPairs As New List(Of String)
                        For i As Integer = 0 To oParts.Length - 2 Step 2
                            sPairs.Add(oParts.GetValue(i).ToString & "/" & oParts.GetValue(i + 1).ToString)
                        Next
                        Return String.Join(", ", sPairs)
                    Case ExifType.Raw
                        If TypeOf Value Is Byte() Then
                            Dim byData() As Byte = CType(Value, Byte())
                            Dim sText As String = Encoding.ASCII.GetString(byData).TrimEnd(ChrW(0))
                            For Each c As Char In sText
                                If c < " "c OrElse c > "~"c Then Return BitConverter.ToString(byData).Replace("-", " ")
                            Next
                            Return sText
                        End If
                End Select
                If TypeOf Value Is Array Then
                    Dim sItems As New List(Of String)
                    For Each oItem As Object In CType(Value, Array)
                        sItems.Add(oItem.ToString)
                    Next
                    Return String.Join(" ", sItems)
                End If
                Return Value.ToString
            End Get
        End Property

        ''' <summary>
        ''' The name that sNames ("value:name|...") gives the value, else the value itself.
        ''' </summary>
        Private Shared Function ValueName(ByVal oValue As Object, ByVal sNames As String) As String
            For Each sPair As String In sNames.Split("|"c)
                Dim sParts() As String = sPair.Split(":"c)
                If sParts(0) = oValue.ToString Then Return sParts(1)
            Next
            Return oValue.ToString
        End Function

        Private Shared ReadOnly Property TagNames As Dictionary(Of Integer, String)
            Get
                If dicNames Is Nothing Then
                    Dim dicNew As New Dictionary(Of Integer, String)
                    For Each sPair As String In (
                        "0100:Image Width|0101:Image Height|0102:Bits Per Sample|0103:Compression|" &
                        "0106:Photometric Interpretation|010E:Image Description|010F:Make|0110:Model|" &
                        "0111:Strip Offsets|0112:Orientation|0115:Samples Per Pixel|0116:Rows Per Strip|" &
                        "0117:Strip Byte Counts|011A:X Resolution|011B:Y Resolution|011C:Planar Configuration|" &
                        "0128:Resolution Unit|012D:Transfer Function|0131:Software|0132:Date Time|013B:Artist|" &
                        "013E:White Point|013F:Primary Chromaticities|0201:JPEG Interchange Format|" &
                        "0202:JPEG Interchange Format Length|0211:YCbCr Coefficients|0212:YCbCr Sub Sampling|" &
                        "0213:YCbCr Positioning|0214:Reference Black White|8298:Copyright|8769:Exif IFD Pointer|" &
                        "8825:GPS IFD Pointer|829A:Exposure Time|829D:F Number|8822:Exposure Program|" &
                        "8824:Spectral Sensitivity|8827:ISO Speed Ratings|8828:OECF|9000:Exif Version|" &
                        "9003:Date Time Original|9004:Date Time Digitized|9101:Components Configuration|" &
                        "9102:Compressed Bits Per Pixel|9201:Shutter Speed|9202:Aperture|9203:Brightness|" &
                        "9204:Exposure Bias|9205:Max Aperture|9206:Subject Distance|9207:Metering Mode|" &
                        "9208:Light Source|9209:Flash|920A:Focal Length|9214:Subject Area|927C:Maker Note|" &
                        "9286:User Comment|9290:Sub Sec Time|9291:Sub Sec Time Original|9292:Sub Sec Time Digitized|" &
                        "9C9B:XP Title|9C9C:XP Comment|9C9D:XP Author|9C9E:XP Keywords|9C9F:XP Subject|" &
                        "A000:Flashpix Version|A001:Color Space|A002:Pixel X Dimension|A003:Pixel Y Dimension|" &
                        "A004:Related Sound File|A005:Interoperability IFD Pointer|A20E:Focal Plane X Resolution|" &
                        "A20F:Focal Plane Y Resolution|A210:Focal Plane Resolution Unit|A215:Exposure Index|" &
                        "A217:Sensing Method|A300:File Source|A301:Scene Type|A302:CFA Pattern|A401:Custom Rendered|" &
                        "A402:Exposure Mode|A403:White Balance|A404:Digital Zoom Ratio|A405:Focal Length In 35mm Film|" &
                        "A406:Scene Capture Type|A407:Gain Control|A408:Contrast|A409:Saturation|A40A:Sharpness|" &
                        "A40B:Device Setting Description|A40C:Subject Distance Range|A420:Image Unique ID").Split("|"c)
                        Dim sParts() As String = sPair.Split(":"c)
                        dicNew(Convert.ToInt32(sParts(0), 16)) = sParts(1)
                    Next
                    dicNames = dicNew
                End If
                Return dicNames
            End Get
        End Property

    End Class

End Namespace
