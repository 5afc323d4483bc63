''' <summary>
''' Shows a citation that names no law (同法, or any citation with 一寸見B): Form10 listing every
''' coloured law.
''' </summary>
Public Class Form19
    Inherits Form10

    Public Sub New()
        Text = "一寸見（法令の選択）"
    End Sub

    Protected Overrides Function NamePart() As String
        Return ""
    End Function
End Class
