' Stand-in for the Windows COM class VBScript.RegExp, which is not to be had here: CreateObject finds it
' by its ProgId. Only the members Module1.KSChange calls, done with System.Text.RegularExpressions.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ComVisible(True), ProgId("VBScript.RegExp")>
Public Class RegExp
    Public Property Pattern As String
    Public Property [Global] As Boolean

    Public Function Execute(ByVal text As String) As Object
        Dim found As MatchCollection = New Regex(Pattern).Matches(text)
        If [Global] Then Return found
        Return found.Cast(Of Match)().Take(1).ToList()
    End Function

    Public Function Replace(ByVal text As String, ByVal replacement As String) As String
        Return New Regex(Pattern).Replace(text, replacement, If([Global], -1, 1))
    End Function
End Class
