Public Class clsUtility
    ''' <summary>
    ''' The watermark sizes, with the values of clsWMarkOptions' WMARK_* constants.
    ''' </summary>
    Public Enum wmSize
        wmsLarge = helperClasses.clsWMarkOptions.WMARK_LARGE
        wmsMax = helperClasses.clsWMarkOptions.WMARK_MAX
        wmsMedium = helperClasses.clsWMarkOptions.WMARK_MEDIUM
        wmsSmall = helperClasses.clsWMarkOptions.WMARK_SMALL
    End Enum
End Class
