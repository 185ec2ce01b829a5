''' <summary>
''' Checks what frmMain's start recorded, how FindFingerspeller reads the registry file that
''' WriteRegistry writes, and how ReadInListOfCategories copes without a list file.
''' </summary>
Public Class StartTests

    <Test>
    Public Sub StartFindsTheHostShowsTheWelcomeAndReadsTheLists()
        Dim dir As String = FreshHost()
        ' WelcomeAtStart and ListsAtStart are set only by the first FreshHost of the run, so these
        ' checks hold whichever test runs first.
        Assert.That(WelcomeAtStart, Does.Contain("Welcome to the Word List Manager."))
        Assert.That(ListsAtStart, [Is].EqualTo(4))
        ' The path is the folder alone, without the /fstutor.exe at the end of the PATH value.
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

    <Test>
    Public Sub WithoutAListFileTheCategoriesFolderIsMadeOnlyWhenMissing()
        Dim dir As String = FreshHost()
        Dim folder As String = Path.Combine(dir, "Vocab Categories")
        System.IO.File.Delete(Path.Combine(dir, "VocabularyLists.txt"))
        For Each f As String In Directory.GetFiles(folder)
            System.IO.File.Delete(f)
        Next
        ' The folder exists after each read, both when it was emptied and when it was then
        ' removed.
        ReadInListOfCategories()
        Assert.That(Directory.Exists(folder), [Is].True)
        Directory.Delete(folder)
        ReadInListOfCategories()
        Assert.That(Directory.Exists(folder), [Is].True)
    End Sub
End Class
