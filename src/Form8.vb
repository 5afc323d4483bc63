''' <summary>
''' The notice keyword search result (TXMLShow): a window of Form2's kind, with its own default
''' instance.
''' </summary>
Public Class Form8
    Inherits Form2
End Class
