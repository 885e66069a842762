Partial Public Class clsProcessingInfo
    ''' <summary>
    ''' The values of the BRAND_* constants.
    ''' </summary>
    Public Enum BrandingTypes
        Author = BRAND_AUTHOR
        Title = BRAND_TITLE
        CustomText = BRAND_CUSTOMTEXT
        Image = BRAND_IMAGE
    End Enum

    ''' <summary>
    ''' The nine members form a three-by-three grid, listed row by row from top to bottom and left
    ''' to right within each row, and each member equals its BRAND_LOCATION_* constant.
    ''' </summary>
    Public Enum BrandLocations
        TopLeft = BRAND_LOCATION_TOPLEFT
        TopCenter = BRAND_LOCATION_TOPCENTER
        TopRight = BRAND_LOCATION_TOPRIGHT
        MiddleLeft = BRAND_LOCATION_MIDLEFT
        MiddleCenter = BRAND_LOCATION_MIDCENTER
        MiddleRight = BRAND_LOCATION_MIDRIGHT
        BottomLeft = BRAND_LOCATION_BOTTOMLEFT
        BottomCenter = BRAND_LOCATION_BOTTOMCENTER
        BottomRight = BRAND_LOCATION_BOTTOMRIGHT
    End Enum

    ''' <summary>
    ''' Member names run one step larger than the constants they equal: XLarge is BRAND_SIZE_LARGE
    ''' and Large is BRAND_SIZE_MEDIUM. Match on the constant, not the name.
    ''' </summary>
    Public Enum BrandSizeTypes
        XXLarge = BRAND_SIZE_MAX
        XLarge = BRAND_SIZE_LARGE
        Large = BRAND_SIZE_MEDIUM
        XSmall = BRAND_SIZE_SMALL
    End Enum
End Class
