''' <summary>
''' The law keyword search result in a second window (XmlShow with Shift): Form2 under another
''' name, with its own default instance.
''' </summary>
Public Class Form9
    Inherits Form2
End Class
