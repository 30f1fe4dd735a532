' Stand-in for the UltraWinGrid library's Infragistics.Win types: plain stored settings, not rendered.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum AutoCompleteMode
        None
    End Enum

    ''' <summary>
    ''' Infragistics defines more border styles than these two.
    ''' </summary>
    Public Enum UIElementBorderStyle
        Solid
        Dotted
    End Enum

    Public Enum GradientStyle
        Vertical
        Horizontal
    End Enum

    Public Enum GradientAlignment
        Element
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    Public Enum HeaderStyle
        WindowsXPCommand
    End Enum

    Public Class Appearance
        Public Property BackColor As System.Drawing.Color
        Public Property BackColor2 As System.Drawing.Color
        Public Property BorderColor As System.Drawing.Color
        Public Property ForeColor As System.Drawing.Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property TextTrimming As TextTrimming
        Public Property TextHAlignAsString As String
    End Class

End Namespace
