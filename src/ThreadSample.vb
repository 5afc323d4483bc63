''' <summary>
''' Declares a Main entry point and a ThreadMethod, and neither body contains any statements.
''' </summary>
Public Module ThreadSample
    Public Sub Main()
    End Sub
    Public Sub ThreadMethod()
    End Sub
End Module
