Public Class StartTests

    <Test>
    Public Sub StartFindsTheHostShowsTheWelcomeAndReadsTheLists()
        Dim dir As String = FreshHost()
        Assert.That(WelcomeAtStart, Does.Contain("Welcome to the Word List Manager."))
        Assert.That(ListsAtStart, [Is].EqualTo(4))
        Assert.That(glbFingerspellerAppPath, [Is].EqualTo(dir))
    End Sub

    <Test>
    Public Sub FindFingerspellerGivesNothingWithoutTheKeyOrTheValue()
        FreshHost()
        WriteRegistry("[HKEY_LOCAL_MACHINE\SOFTWARE\Other]", """PATH""=""/somewhere/fstutor.exe""")
        Assert.That(FindFingerspeller(), [Is].EqualTo(""))
        WriteRegistry("[HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\App Paths\fstutor.exe]", """Other""=""/somewhere/fstutor.exe""")
        Assert.That(FindFingerspeller(), [Is].EqualTo(""))
    End Sub
End Class
