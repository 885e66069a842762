''' <summary>
''' The branding sizes and locations; their values are clsProcessingInfo's BRAND_SIZE_* and
''' BRAND_LOCATION_* constants.
''' </summary>
Public Module modEnums
    Public Enum BrandSizes
        Full = 1001
        Large = 1002
        Medium = 1003
        Small = 1004
    End Enum

    Public Enum BrandingLocation
        Top_Left = 2001
        Top_Center = 2002
        Top_Right = 2003
        Mid_Left = 2004
        Mid_Center = 2005
        Mid_Right = 2006
        Bottom_Left = 2007
        Bottom_Center = 2008
        Bottom_Right = 2009
    End Enum
End Module
