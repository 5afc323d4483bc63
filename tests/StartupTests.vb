Imports System.IO
Imports meldarix

Public Class StartupTests
    <Fact>
    Public Sub FirstStartBeginsTheTrial()
        UI(Sub()
               Dim main = StartMain()
               ' With no sdate5 setting, startup gives RegRec 1, puts 試用版 in the title, saves a
               ' nonempty sdate5 and creates the master folder.
               Assert.Equal(1, CInt(RegRec))
               Assert.Contains("試用版", FTitle)
               Assert.NotEqual("", GetSetting("chouri", "reg", "sdate5"))
               Assert.True(Directory.Exists(Path.Combine(Data, "master")))
               Assert.True(main.GroupBox4.Enabled)
               Assert.True(main.ToolStrip1.Top >= main.MenuStrip1.Bottom, "the tool bar lies under the menu bar")
               Assert.Empty(Unexpected)
           End Sub)
    End Sub

    ''' <summary>The Hidden attribute is not kept by Mono's file system layer, so only the copies are
    ''' checked.</summary>
    <Fact>
    Public Sub FirstStartConvertsVersion4Data()
        UI(Sub()
               ' StartMain runs prepare after the settings are written and before Form1 is shown,
               ' so the files are already in place when startup runs.
               StartMain(prepare:=Sub()
                                      WriteLaw("旧法")
                                      Dim souko = Directory.CreateDirectory(Path.Combine(Data, "souko")).FullName
                                      For Each ext In {".htm", ".xml"}
                                          ' Moving the law's .htm and .xml from houritsu into
                                          ' souko sets up the folder layout that startup is
                                          ' expected to convert.
                                          File.Move(Path.Combine(Data, "houritsu", "旧法" & ext), Path.Combine(souko, "旧法" & ext))
                                      Next
                                  End Sub)
               Assert.True(File.Exists(Path.Combine(Data, "houritsu", "旧法.htm")))
               Assert.True(File.Exists(Path.Combine(Data, "houritsu", "旧法.xml")))
               Assert.True(File.Exists(Path.Combine(Data, "master", "旧法.htm")))
               ' After the conversion both files are back in houritsu, a copy is in master, and
               ' ver reads "5".
               Assert.Equal("5", GetSetting("chouri", "reg", "ver"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ExpiredTrialGivesTheFreeEdition()
        UI(Sub()
               ' A start date far in the past gives RegRec 0, the FreeEdition title and a disabled
               ' GroupBox4.
               Dim main = StartMain(New Dictionary(Of String, String) From {{"sdate5", "2000/01/01"}})
               Assert.Equal(0, CInt(RegRec))
               Assert.Equal("条文調理師 FreeEdition", FTitle)
               Assert.False(main.GroupBox4.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub ClockBeforeTheTrialsStartClosesTheWindow()
        UI(Sub()
               ' StartMain clears the answer queue before it calls prepare, so the OK press has to
               ' be queued inside prepare to be there for the message shown at startup.
               Dim main = StartMain(New Dictionary(Of String, String) From {{"sdate5", Now.AddDays(3).ToString("yyyy/MM/dd")}}, Sub() Answer(Press(DialogResult.OK)))
               Assert.True(WaitFor(Function() main.IsDisposed))
               ' Messages must hold exactly this one text, and the window must dispose itself.
               Assert.Equal({"コンピューターの日付が不正です。"}, Messages)
           End Sub)
    End Sub
End Class
