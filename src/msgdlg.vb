''' <summary>
''' Declares the msgdlg class with an empty body, adding no members.
''' </summary>
Public Class msgdlg

End Class
