' Stand-in for the ExifUtils library (ExifUtils.Exif.ExifTag and ExifType): only the members Photo Helper uses.
Namespace Exif

    ''' <summary>
    ''' Exif tag numbers that Photo Helper reads by name.
    ''' </summary>
    Public Enum ExifTag As Integer
        ImageDescription = &H10E
        EquipMake = &H10F
        EquipModel = &H110
        LightSource = &H9208
        Flash = &H9209
        PixelXDimension = &HA002
        PixelYDimension = &HA003
        WhiteBalance = &HA403
        ' The focal length in 35 mm film.
        Fnumber35mm = &HA405
        Contrast = &HA408
    End Enum

    ''' <summary>
    ''' Exif (TIFF) field types; Ascii and String are the same type.
    ''' </summary>
    Public Enum ExifType As Integer
        [Byte] = 1
        Ascii = 2
        [String] = 2
        UInt16 = 3
        UInt32 = 4
        URational = 5
        Raw = 7
        Int32 = 9
        Rational = 10
    End Enum

End Namespace
