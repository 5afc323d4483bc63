Imports System.IO
Imports meldarix

Public Class StartupTests
    <Fact>
    Public Sub FirstStartBeginsTheTrial()
        UI(Sub()
               Dim main = StartMain()
               Assert.Equal(1, CInt(RegRec))
               Assert.Contains("試用版", FTitle)
               Assert.NotEqual("", GetSetting("chouri", "reg", "sdate5"))
               Assert.True(Directory.Exists(Path.Combine(Data, "master")))
               Assert.True(main.GroupBox4.Enabled)
               Assert.Empty(Unexpected)
           End Sub)
    End Sub
End Class
