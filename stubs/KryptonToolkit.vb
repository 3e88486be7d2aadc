' Stand-in for ComponentFactory.Krypton.Toolkit, the themed forms library, which no registry serves here.
' It holds only what the project's designer files set: a plain Form that shows StateCommon.Back.Color1
' as its background, and the palette values kept as they are set. Nothing else of the toolkit is drawn.
Namespace Global.ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        Office2010Silver
    End Enum

    <Flags()> Public Enum PaletteDrawBorders
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteColorStyle
        Switch25
    End Enum

    Public Class PaletteColors
        Public Property Color1 As Color
        Public Property Color2 As Color
    End Class

    Public Class PaletteBorder
        Inherits PaletteColors
        Public Property DrawBorders As PaletteDrawBorders
        Public Property ColorStyle As PaletteColorStyle
    End Class

    Public Class PaletteContent
        Public ReadOnly Property LongText As New PaletteColors
        Public ReadOnly Property ShortText As New PaletteColors
    End Class

    Public Class PaletteHeader
        Public ReadOnly Property Back As New PaletteColors
        Public ReadOnly Property Border As New PaletteBorder
        Public ReadOnly Property Content As New PaletteContent
    End Class

    Public Class PaletteForm
        Public ReadOnly Property Back As New PaletteColors
        Public ReadOnly Property Border As New PaletteBorder
        Public ReadOnly Property Header As New PaletteHeader
    End Class

    Public Class KryptonForm
        Inherits Form

        Public Property PaletteMode As PaletteMode
        Public ReadOnly Property StateCommon As New PaletteForm

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Not StateCommon.Back.Color1.IsEmpty Then BackColor = StateCommon.Back.Color1
            MyBase.OnLoad(e)
        End Sub
    End Class

End Namespace
