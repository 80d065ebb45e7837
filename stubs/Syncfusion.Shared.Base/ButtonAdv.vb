' Stands in for Syncfusion's ButtonAdv (Syncfusion.Shared.Base): a plain WinForms Button that
' holds the look the designers give it (Appearance, BorderStyleAdv, UseVisualStyle).
Namespace Windows.Forms

    Public Class ButtonAdv
        Inherits Button

        Public Property Appearance As ButtonAppearance
        Public Property BorderStyleAdv As ButtonAdvBorderStyle
        Public Property UseVisualStyle As Boolean

    End Class

    ''' <summary>
    ''' The designers also cast raw numbers (CType(3, ButtonAppearance)), so the values are explicit.
    ''' </summary>
    Public Enum ButtonAppearance
        Flat = 0
        Command = 1
        Office2003 = 2
        Office2007 = 4
        ThemesOffice2007 = 5
        Metro = 6
    End Enum

    ''' <summary>
    ''' The designers also cast raw numbers (CType(9, ButtonAdvBorderStyle)), so the values are
    ''' explicit.
    ''' </summary>
    Public Enum ButtonAdvBorderStyle
        [Default] = 0
        None = 1
        [Single] = 2
        Solid = 3
        SolidThin = 4
        Dot = 5
        Bump = 6
        FlatThin = 7
        Control = 8
        RoundedCorners = 10
        RoundedFlat = 11
        RoundedShadow = 12
        IceWhite = 13
        OfficeStyle = 14
        Office2003 = 15
        Office2007 = 16
        Office2007DropDownButton = 17
        O2K7Custom = 18
        Metro = 19
    End Enum

    ''' <summary>
    ''' Colour scheme of the tab controls; the designers only set CType(-1, Office2007Theme).
    ''' </summary>
    Public Enum Office2007Theme
        [Default] = -1
    End Enum

End Namespace
