' Holds one watermark configuration (either a graphics file or custom text with font, colours,
' glow, size, opacity and location) and turns macro tokens such as [^T] or [^EX] in that text into
' final watermark text. MacroTranslation fills the tokens from a clsExtendedInfo record when its
' file exists on disk, and otherwise uses fixed sample values; SamplePreview does the same for any
' macro string without needing an instance. ToolTip combines the raw text, a legend of the tokens
' it contains and a translated sample. WatermarkImage reports whether the settings can produce a
' watermark at all, and Clone copies every setting into a new instance.
Imports EXIF_Helper
Imports System.Drawing
Imports System.Text

<Serializable()> _
Public Class clsWMarkOptions

    Private bUseGraphics As Boolean = False
    Private sGFilePah As String
    ''' <summary>
    ''' Only the font family name and the bold and italic flags are stored, not a Font object;
    ''' fntFont rebuilds the font from these on every read.
    ''' </summary>
    Private sFntName As String
    Private bFntBold As Boolean = False
    Private bFntItalic As Boolean = False
    ''' <summary>
    ''' Defaults give white text with a black glow, with the glow switched on.
    ''' </summary>
    Private cFontColor As Drawing.Color = Drawing.Color.White
    Private bUseGlow As Boolean = True
    Private cGlowColor As Drawing.Color = Drawing.Color.Black
    Private bAuthor As Boolean = False
    Private bTitle As Boolean
    Private sCText As String
    Private bCreateCRight As Boolean = False
    Private sCRightMacro As String
    Private sLText As String

    Public Const WMARK_LARGE As Integer = 0
    Public Const WMARK_MAX As Integer = 1                    ' the original image size
    Public Const WMARK_MEDIUM As Integer = 2                 ' 50% of the original image size
    Public Const WMARK_SMALL As Integer = 3                  ' 1/3 of the original image size
    ''' <summary>
    ''' Holds one of the WMARK_ constants; the setter accepts any integer without checking it.
    ''' </summary>
    Private iSize As Integer = WMARK_LARGE
    ''' <summary>
    ''' A value of 1.0 means fully opaque; the setter does not clamp it to any range.
    ''' </summary>
    Private sngOpacity As Single = 1.0                 '100%

    Public Const WMLOCATION_BR As Integer = 0       ' bottom right
    Public Const WMLOCATION_TL As Integer = 1       ' top left
    Public Const WMLOCATION_TC As Integer = 2       ' top center
    Public Const WMLOCATION_TR As Integer = 3       ' top right
    Public Const WMLOCATION_ML As Integer = 4       ' middle left
    Public Const WMLOCATION_MC As Integer = 5       ' middle center
    Public Const WMLOCATION_MR As Integer = 6       ' middle right
    Public Const WMLOCATION_BL As Integer = 7       ' bottom left
    Public Const WMLOCATION_BC As Integer = 8       ' bottom center

    ''' <summary>
    ''' Holds one of the WMLOCATION_ constants, defaulting to bottom right; like the size, it is
    ''' stored unchecked.
    ''' </summary>
    Private iLoc As Integer = WMLOCATION_BR

    ''' <summary>
    ''' Expands the same tokens as MacroTranslation but always uses fixed sample values, so a macro
    ''' can be previewed before any image is chosen; any exception yields an empty string.
    ''' </summary>
    Public Shared Function SamplePreview(ByVal sMacro As String) As String
        Try
            Dim sTxt As String
            Dim sTitle As String = "Sample Title"
            Dim sAuthor As String = "Sample Studio"
            Dim sFName As String = "DSC0005.jpg"
            Dim sEXIF As String = "Picture Size: 4752 x 3168" & vbCrLf & "Camera: Canon EOS REBEL T1i" & vbCrLf & "Lens: Canon EF 50mm f/1.8" & vbCrLf & _
                                "Shutter Speed: 1/48s" & vbCrLf & "Aperture: f/5.6" & vbCrLf & "Focal Length: 48mm"
            Dim sWidth As String = "4752 x 3168"
            Dim sCam As String = "Canon EOS REBEL T1i"
            Dim sLens As String = "Canon EF 50mm f/1.8"
            Dim sSS As String = "1/48s"
            Dim sAper As String = "f/5.6"
            Dim sFL As String = "48mm"
            ' The date token uses the current time, so two previews taken moments apart can
            ' differ.
            Dim sTakenDate As String = Now.ToString
            sTxt = sMacro
            ' Replacements run in order, so a value substituted earlier is still scanned by the
            ' later replacements; text without any tokens is returned unchanged.
            sTxt = sTxt.Replace("[^T]", sTitle)
            sTxt = sTxt.Replace("[^A]", sAuthor)
            sTxt = sTxt.Replace("[^F]", sFName)
            sTxt = sTxt.Replace("[^D]", sTakenDate)
            sTxt = sTxt.Replace("[^EX]", sEXIF)
            sTxt = sTxt.Replace("[^W]", sWidth)
            sTxt = sTxt.Replace("[^C]", sCam)
            sTxt = sTxt.Replace("[^L]", sLens)
            sTxt = sTxt.Replace("[^S]", sSS)
            sTxt = sTxt.Replace("[^P]", sAper)
            sTxt = sTxt.Replace("[^G]", sFL)
            Return sTxt
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Property UseGraphicsFile As Boolean
        Get
            Return bUseGraphics
        End Get
        Set(ByVal value As Boolean)
            bUseGraphics = value
        End Set
    End Property
    Public Property GraphicsFilePath As String
        Get
            ' A null path is stored back as an empty string, so callers can test Length without
            ' checking for Nothing.
            If IsNothing(sGFilePah) Then sGFilePah = ""
            Return sGFilePah
        End Get
        Set(ByVal value As String)
            sGFilePah = value
        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new 9 point Font, and the caller owns it and must dispose it; an unset
    ''' or empty name falls back to Arial.
    ''' </summary>
    Public Property fntFont As Drawing.Font
        Get
            If IsNothing(sFntName) OrElse sFntName.Length = 0 Then sFntName = "Arial"
            ' Bold and italic are combined as flags, so both set gives FontStyle.Bold Or
            ' FontStyle.Italic.
            If bFntBold AndAlso bFntItalic Then
                Return New Drawing.Font(sFntName, 9, FontStyle.Bold Or FontStyle.Italic)
            ElseIf bFntBold Then
                Return New Drawing.Font(sFntName, 9, FontStyle.Bold)
            ElseIf bFntItalic Then
                Return New Drawing.Font(sFntName, 9, FontStyle.Italic)
            Else
                Return New Drawing.Font(sFntName, 9, FontStyle.Regular)
            End If
        End Get
        Set(ByVal value As Drawing.Font)
            ' Only the name and style are kept, so the size, underline and strikeout of the
            ' assigned font are lost; a Nothing value throws here.
            sFntName = value.Name
            bFntBold = value.Bold
            bFntItalic = value.Italic
        End Set
    End Property

    Public Property FontColor As Drawing.Color
        Get
            Return cFontColor
        End Get
        Set(ByVal value As Drawing.Color)
            cFontColor = value
        End Set
    End Property

    Public Property UseGlow As Boolean
        Get
            Return bUseGlow
        End Get
        Set(ByVal value As Boolean)
            bUseGlow = value
        End Set
    End Property

    Public Property GlowColor As Drawing.Color
        Get
            Return cGlowColor
        End Get
        Set(ByVal value As Drawing.Color)
            cGlowColor = value
        End Set
    End Property

    Public Property UseAuthor As Boolean
        Get
            Return bAuthor
        End Get
        Set(ByVal value As Boolean)
            bAuthor = value
        End Set
    End Property

    Public Property UseTitle As Boolean
        Get
            Return bTitle
        End Get
        Set(ByVal value As Boolean)
            bTitle = value
        End Set
    End Property

    Public Property CustomText As String
        Get
            ' A null text is stored back as empty, so WatermarkImage and ToolTip can use Length
            ' and IndexOf safely.
            If IsNothing(sCText) Then sCText = ""
            Return sCText
        End Get
        Set(ByVal value As String)
            sCText = value
        End Set
    End Property

    Public Property CreateCopyrightNotice As Boolean
        Get
            Return bCreateCRight
        End Get
        Set(ByVal value As Boolean)
            bCreateCRight = value
        End Set
    End Property

    Public Property CopyrightMacro As String
        Get
            If IsNothing(sCRightMacro) Then sCRightMacro = ""
            Return sCRightMacro
        End Get
        Set(ByVal value As String)
            sCRightMacro = value
        End Set
    End Property

    ''' <summary>
    ''' This is the class's default indexed property, so options(info) returns the translated
    ''' CustomText; it has no exception handler, so a Nothing argument throws to the caller.
    ''' </summary>
    Default Public ReadOnly Property MacroTranslation(ByVal tMExifInfo As clsExtendedInfo) As String
        Get
            ' CustomText has a macro -- parse the values
            Dim sRst As String = CustomText

            ' Real metadata is used only when the path is non-empty and the file still exists; a
            ' missing file falls through to the sample values in the Else branch.
            If tMExifInfo.FullPath.Length > 0 AndAlso IO.File.Exists(tMExifInfo.FullPath) Then
                sRst = sRst.Replace("[^T]", tMExifInfo.Title)
                sRst = sRst.Replace("[^A]", tMExifInfo.Author)
                sRst = sRst.Replace("[^F]", IO.Path.GetFileName(tMExifInfo.FullPath))
                ' A taken date in year 1800 or earlier is treated as unset, and [^D] is removed
                ' rather than showing a placeholder such as 01/01/0001.
                If tMExifInfo.TakenDate.Year > 1800 Then
                    sRst = sRst.Replace("[^D]", tMExifInfo.TakenDate.ToString)
                Else
                    sRst = sRst.Replace("[^D]", "")
                End If
                ' The multi-line EXIF summary is built only when [^EX] is present, and each
                ' optional line is added only when its field is non-empty.
                If sRst.IndexOf("[^EX]") > -1 Then
                    Dim tmpExifVal As String = ""
                    tmpExifVal = tmpExifVal & "Picture Size: " & tMExifInfo.ImageWidth.ToString & " x " & tMExifInfo.ImageHeight.ToString & vbCrLf
                    If tMExifInfo.Camera.Length > 0 Then
                        ' The make is put before the model unless the model string already
                        ' contains it; for example make "NIKON CORPORATION" with model "NIKON D90"
                        ' gives "Camera: NIKON CORPORATION - NIKON D90", while make "Canon" with
                        ' model "Canon EOS REBEL T1i" gives just the model.
                        If tMExifInfo.Camera.Contains(tMExifInfo.Make) Then
                            tmpExifVal = tmpExifVal & "Camera: " & tMExifInfo.Camera & vbCrLf
                        Else
                            tmpExifVal = tmpExifVal & "Camera: " & tMExifInfo.Make & " - " & tMExifInfo.Camera & vbCrLf
                        End If
                    End If
                    If tMExifInfo.Lens.Length > 0 Then tmpExifVal = tmpExifVal & "Lens: " & tMExifInfo.Lens & vbCrLf
                    If tMExifInfo.ShutterSpeed.Length > 0 Then tmpExifVal = tmpExifVal & "Shutter Speed: " & tMExifInfo.ShutterSpeed & vbCrLf
                    ' Inside [^EX] the aperture gets an "f/" prefix, but the standalone [^P] below
                    ' inserts the bare value.
                    If tMExifInfo.Aperture.Length > 0 Then tmpExifVal = tmpExifVal & "Aperture (F-Stop): f/" & tMExifInfo.Aperture & vbCrLf
                    ' The last line has no trailing vbCrLf, but if the focal length is empty the
                    ' summary ends with the line break of the previous field.
                    If tMExifInfo.FocalLength.Length > 0 Then tmpExifVal = tmpExifVal & "Focal Length: " & tMExifInfo.FocalLength
                    sRst = sRst.Replace("[^EX]", tmpExifVal)
                End If
                ' Width and height are joined as "W x H", for example "4752 x 3168".
                sRst = sRst.Replace("[^W]", tMExifInfo.ImageWidth.ToString & " x " & tMExifInfo.ImageHeight.ToString)
                sRst = sRst.Replace("[^C]", tMExifInfo.Camera)
                sRst = sRst.Replace("[^L]", tMExifInfo.Lens)
                sRst = sRst.Replace("[^S]", tMExifInfo.ShutterSpeed)
                sRst = sRst.Replace("[^P]", tMExifInfo.Aperture)
                sRst = sRst.Replace("[^G]", tMExifInfo.FocalLength)
            Else
                ' Sample values for when no real file is available, so the user still sees how the
                ' macro lays out.
                sRst = sRst.Replace("[^T]", "Sample Photo Title.")
                sRst = sRst.Replace("[^A]", "John Photographer")
                sRst = sRst.Replace("[^F]", "SampleFile.jpg")
                sRst = sRst.Replace("[^D]", Now.ToString)
                If sRst.IndexOf("[^EX]") > -1 Then
                    Dim sEXIF As String = "Picture Size: 4752 x 3168" & vbCrLf & "Camera: Canon EOS REBEL T1i" & vbCrLf & "Lens: Canon EF 50mm f/1.8" & vbCrLf & _
                                        "Shutter Speed: 1/48s" & vbCrLf & "Aperture: f/5.6" & vbCrLf & "Focal Length: 48mm"
                    sRst = sRst.Replace("[^EX]", sEXIF)
                End If
                sRst = sRst.Replace("[^W]", "4752 x 3168")
                sRst = sRst.Replace("[^C]", "Canon EOS REBEL T1i")
                sRst = sRst.Replace("[^L]", "Canon EF 50mm f/1.8")
                sRst = sRst.Replace("[^S]", "1/48s")
                ' Unlike SamplePreview, the sample [^P] here is "5.6" without the "f/" prefix,
                ' which matches the real branch where [^P] is the bare aperture.
                sRst = sRst.Replace("[^P]", "5.6")
                sRst = sRst.Replace("[^G]", "48mm")
            End If
            Return sRst
        End Get
    End Property

    ''' <summary>
    ''' Returns True when a watermark can be produced: the graphics option is on and its file
    ''' exists, or else the custom text is non-empty.
    ''' </summary>
    Public ReadOnly Property WatermarkImage As Boolean
        Get
            Try
                ' If the graphics option is on but its file is missing, the check falls through to
                ' the text test, so non-empty text still counts as valid.
                If UseGraphicsFile AndAlso GraphicsFilePath.Length > 0 AndAlso IO.File.Exists(GraphicsFilePath) Then
                    ' watermark using graphics
                ElseIf CustomText.Length > 0 Then
                    ' watermark using text
                Else
                    ' invalid watermark options
                    Return False
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Builds hover text made of the raw watermark text, then only when the text contains "[^" a
    ''' legend of each token actually used and the translated sample; any failure, including one
    ''' thrown by MacroTranslation, returns an empty string.
    ''' </summary>
    Public ReadOnly Property ToolTip(ByVal tMExifInfo As clsExtendedInfo) As String
        Get
            Try
                Dim sSb As New StringBuilder("Watermark Text." & vbCrLf & vbCrLf)
                sSb.Append(CustomText)
                ' The check is for the "[^" prefix, so a token this class does not know still
                ' triggers the section headers even though no legend line matches it.
                If CustomText.IndexOf("[^") > -1 Then
                    sSb.Append(vbCrLf & "********  USED MACROS  ********")
                    If CustomText.IndexOf("[^T]") > -1 Then sSb.Append(vbCrLf & "[^T] - Image Title (EXIF)")
                    If CustomText.IndexOf("[^A]") > -1 Then sSb.Append(vbCrLf & "[^A] - Photographer / Artist (EXIF)")
                    If CustomText.IndexOf("[^F]") > -1 Then sSb.Append(vbCrLf & "[^F] - File Name")
                    If CustomText.IndexOf("[^D]") > -1 Then sSb.Append(vbCrLf & "[^D] - Picture Date (EXIF: Taken Date or File: Creation/Last Modified Date")
                    If CustomText.IndexOf("[^EX]") > -1 Then sSb.Append(vbCrLf & "[^EX] - Selected and formated EXIF record fields.")
                    If CustomText.IndexOf("[^W]") > -1 Then sSb.Append(vbCrLf & "[^W] - Image Dimentions (EXIF)")
                    If CustomText.IndexOf("[^C]") > -1 Then sSb.Append(vbCrLf & "[^C] - Camera Model (EXIF)")
                    If CustomText.IndexOf("[^L]") > -1 Then sSb.Append(vbCrLf & "[^L] - Lens Model (EXIF)")
                    If CustomText.IndexOf("[^S]") > -1 Then sSb.Append(vbCrLf & "[^S] - Shutter Speed (EXIF)")
                    If CustomText.IndexOf("[^P]") > -1 Then sSb.Append(vbCrLf & "[^P] - Aperture / F-Stop (EXIF)")
                    If CustomText.IndexOf("[^G]") > -1 Then sSb.Append(vbCrLf & "[^G] - Focal Lenght (EXIF)")
                    sSb.Append(vbCrLf & "********  SAMPLE WATERMARK  ********" & vbCrLf)
                    ' Passes the same info record through, so the sample shows real metadata when
                    ' its file exists and the fixed samples otherwise.
                    sSb.Append(MacroTranslation(tMExifInfo))
                End If

                Return sSb.ToString
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    Public Property LastUsedText As String
        Get
            ' Like the other string properties, null is normalised to empty on read.
            If IsNothing(sLText) Then sLText = ""
            Return sLText
        End Get
        Set(ByVal value As String)
            sLText = value
        End Set
    End Property

    Public Property WatermarkSize As Integer
        Get
            Return iSize
        End Get
        Set(ByVal value As Integer)
            iSize = value
        End Set
    End Property

    Public Property Opacity As Single
        Get
            Return sngOpacity
        End Get
        Set(ByVal value As Single)
            sngOpacity = value
        End Set
    End Property

    Public Property WatermarkLocation As Integer
        Get
            Return iLoc
        End Get
        Set(ByVal value As Integer)
            iLoc = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new instance with every setting copied through the public properties, so the
    ''' null-to-empty normalisation of the getters also applies to the copy.
    ''' </summary>
    Public ReadOnly Property Clone As Object
        Get
            Dim tClone As clsWMarkOptions, tTemp As clsWMarkOptions
            Try
                tClone = New clsWMarkOptions
                With tClone
                    .CopyrightMacro = CopyrightMacro
                    .CreateCopyrightNotice = CreateCopyrightNotice
                    .CustomText = CustomText
                    ' The temporary font from the getter is disposed right away; this is enough
                    ' because the setter keeps only its name, bold and italic values.
                    Using fntTemp As Drawing.Font = fntFont
                        .fntFont = fntTemp
                    End Using
                    .FontColor = FontColor
                    .GlowColor = GlowColor
                    .GraphicsFilePath = GraphicsFilePath
                    .LastUsedText = LastUsedText
                    .Opacity = Opacity
                    .UseAuthor = UseAuthor
                    .UseGlow = UseGlow
                    .UseGraphicsFile = UseGraphicsFile
                    .UseTitle = UseTitle
                    .WatermarkLocation = WatermarkLocation
                    .WatermarkSize = WatermarkSize
                End With
                Return tClone
            Catch ex As Exception
                ' On any failure a default instance is returned instead of Nothing, so callers
                ' always get an object.
                tTemp = New clsWMarkOptions
                Return tTemp
            End Try
        End Get
    End Property

End Class
