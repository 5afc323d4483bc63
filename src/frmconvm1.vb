''' <summary>
''' Holds program-wide shared fields: two path strings, a string array, a size, an extension
''' defaulting to ".htm", two byte settings, and three colors set to the default Color value.
''' </summary>
Module frmconvm1
    Public DataFPath As String
    Public ToConvertPath As String
    Public KoumokuL() As String
    Public CutSize As Long
    Public Keishiki As String = ".htm"
    Public Fusoku As Byte = 1
    Public Color1 As System.Drawing.Color = Nothing
    Public Color2 As System.Drawing.Color = Nothing
    Public Color3 As System.Drawing.Color = Nothing
    Public JWMFolderType As Byte = 0
End Module
