' Stand-in for the FontAwesome.Sharp package (not served here): a plain Button that keeps the
' icon properties the designers set. The icon glyph itself is not drawn.
Imports System.Drawing
Imports System.Windows.Forms

Namespace FontAwesome.Sharp

    Public Enum IconChar
        None = 0
        X
        E
        Plus
        PenToSquare
        Bell
    End Enum

    Public Enum IconFont
        Auto = 0
    End Enum

    Public Class IconButton
        Inherits Button

        Public Property IconChar As IconChar = IconChar.None
        Public Property IconColor As Color = Color.Black
        Public Property IconFont As IconFont = IconFont.Auto
        Public Property IconSize As Integer = 48
    End Class

End Namespace
