' Stands in for Infragistics.Win (Infragistics NetAdvantage for Windows Forms, shared
' appearance types and enums). Written from the EQMS callers only: Appearance and FontData
' are plain property bags; the enums carry the members and values the code names or casts.
Imports System.Windows.Forms

Namespace Infragistics.Win

    ''' <summary>Colours, font and alignment settings handed to a control or an element of one.</summary>
    Public Class Appearance
        Private ReadOnly mFontData As New FontData()

        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderAlpha As Alpha
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderColor3DBase As Color = Color.Empty
        Public Property Cursor As Cursor
        Public Property ForeColor As Color = Color.Empty
        Public Property Image As Object
        Public Property ImageHAlign As HAlign
        Public Property TextHAlignAsString As String
        Public Property TextTrimming As TextTrimming
        Public Property TextVAlignAsString As String

        Public ReadOnly Property FontData As FontData
            Get
                Return mFontData
            End Get
        End Property
    End Class

    ''' <summary>Font settings of an Appearance.</summary>
    Public Class FontData
        Public Property Bold As DefaultableBoolean
        Public Property Name As String
        Public Property SizeInPoints As Single

        Public Property BoldAsString As String
            Get
                Return Bold.ToString()
            End Get
            Set(value As String)
                ' Any text other than "True" sets False in this stub. Infragistics's
                ' DefaultableBoolean also has Default as 0, which this enum lacks, so an unset
                ' Bold reads 0 and BoldAsString gives "0".
                Bold = If(String.Equals(value, "True", StringComparison.OrdinalIgnoreCase), DefaultableBoolean.True, DefaultableBoolean.False)
            End Set
        End Property

        Public Property ItalicAsString As String
        Public Property StrikeoutAsString As String
        Public Property UnderlineAsString As String
    End Class

    Public Enum Alpha
        [Opaque] = 1
    End Enum

    Public Enum AutoCompleteMode
        [Append] = 1
    End Enum

    Public Enum DefaultableBoolean
        [True] = 1
        [False] = 2
    End Enum

    Public Enum GradientAlignment
        [Element] = 1
    End Enum

    Public Enum GradientStyle
        [None] = 1
        [Vertical] = 2
        [Horizontal] = 3
        [ForwardDiagonal] = 4
        [BackwardDiagonal] = 5
        [Circular] = 6
        [VerticalBump] = 8
        [DiagonalLeft] = 9
        [VerticalLight] = 10
        [GlassTop50] = 13
        [GlassTop20Bright] = 14
        [GlassTop50Percent] = 15
        [GlassBottom] = 16
        [VerticalSplit] = 17
        [HorizontalWithMirroring] = 18
    End Enum

    Public Enum HAlign
        [Right] = 3
    End Enum

    Public Enum HeaderStyle
        [WindowsXPCommand] = 1
        [XPThemed] = 2
    End Enum

    Public Enum TextTrimming
        [EllipsisCharacter] = 1
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        [None] = 1
        [Solid] = 2
        [Dotted] = 3
        [Raised] = 5
        [Etched] = 6
        [Rounded1] = 7
        [Rounded1Etched] = 8
        [Rounded4] = 9
        [TwoColor] = 11
        [SystemStatic] = 12
        [OfficeXPFormDocked] = 13
        [WindowsVista] = 14
    End Enum

    Public Enum UIElementButtonStyle
        [ButtonSoft] = 1
        [WindowsXP] = 2
    End Enum

End Namespace
