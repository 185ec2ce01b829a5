''' <summary>
''' Drives frmMain's menu handlers through their dialogs. Answer answers each dialog from a timer
''' once it shows, so every Answer is set up before the call that shows its dialog. Each test starts
''' from FreshHost's copy of the sample folder and checks the editor, globals, and the files that
''' Words and Lists read back.
''' </summary>
Public Class DialogTests

    ''' <summary>
    ''' Answer's act runs from its timer while mnuNew_Click is still showing frmAddCategory, which
    ''' is why it is queued first.
    ''' </summary>
    Public Shared Sub NewList(ByVal name As String)
        Answer(Forms.frmAddCategory, Sub()
                                         Forms.frmAddCategory.txtName.Text = name
                                         Forms.frmAddCategory.cmdOK.PerformClick()
                                     End Sub)
        Main.mnuNew_Click(Nothing, Nothing)
    End Sub

    Private Sub SaveAs(ByVal name As String)
        Answer(Forms.frmSaveAs, Sub()
                                    Forms.frmSaveAs.txtName.Text = name
                                    Forms.frmSaveAs.cmdOK.PerformClick()
                                End Sub)
        Main.mnuSaveAs_Click(Nothing, Nothing)
    End Sub

    <Test>
    Public Sub NewWithANewNameStartsAnEmptyListThatSaveWrites()
        Dim dir As String = FreshHost()
        EditorTests.OpenList("dogs")
        NewList("birds")
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: birds"))
        Assert.That(Main.txtEditor.Text, [Is].EqualTo(""))
        Main.txtEditor.Text = "robin"
        ' Saving adds the new name to VocabularyLists.txt as well as writing birds.txt.
        Main.txtEditor_SaveEntries()
        Assert.That(Words(dir, "birds"), [Is].EqualTo({"robin"}))
        Assert.That(Lists(dir), Does.Contain("birds"))
    End Sub

    <Test>
    Public Sub NewWithAnExistingNameMakesANewVersionOrEditsTheCurrentOne()
        Dim dir As String = FreshHost()
        ' dogs already exists, so frmAddCategory's OK shows frmNewSure. This Answer waits on that
        ' form alone, so it can be queued before NewList's. Edit keeps the words dogs has.
        Answer(Forms.frmNewSure, Sub() Forms.frmNewSure.cmdEdit.PerformClick())
        NewList("dogs")
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: dogs"))
        Assert.That(Main.txtEditor.Text, Does.StartWith("beagle"))

        ' New starts dogs empty, and saving replaces dogs.txt with the single word pug.
        Answer(Forms.frmNewSure, Sub() Forms.frmNewSure.cmdNew.PerformClick())
        NewList("dogs")
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: dogs"))
        Assert.That(Main.txtEditor.Text, [Is].EqualTo(""))
        Main.txtEditor.Text = "pug"
        Main.txtEditor_SaveEntries()
        Assert.That(Words(dir, "dogs"), [Is].EqualTo({"pug"}))
    End Sub

    <Test>
    Public Sub ANameThatBreaksTheRulesIsNotTaken()
        FreshHost()
        EditorTests.OpenList("dogs")
        Dim box As TextBox = Forms.frmAddCategory.txtName
        Answer(Forms.frmAddCategory, Sub()
                                         ' Of b, 1 and -, only b is taken, and a one-letter name
                                         ' is refused with the dialog still open.
                                         TypeInto(box, "b1-")
                                         Forms.frmAddCategory.cmdOK.PerformClick()
                                         Assert.That(box.Text, [Is].EqualTo("b"))
                                         Assert.That(Forms.frmAddCategory.Visible, [Is].True)
                                         ' Seventeen letters after b stop at n, because the box
                                         ' holds at most 15 characters.
                                         TypeInto(box, "abcdefghijklmnopq")
                                         Assert.That(box.Text, [Is].EqualTo("babcdefghijklmn"))
                                         ' Cancel empties the box, so mnuNew_Click starts no list
                                         ' and dogs stays current.
                                         Forms.frmAddCategory.cmdCancel.PerformClick()
                                     End Sub)
        Main.mnuNew_Click(Nothing, Nothing)
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: dogs"))
        Assert.That(glbCurrentCategory, [Is].EqualTo("dogs"))
    End Sub

    <Test>
    Public Sub SaveAsWritesANewNameAndAnExistingOneOnlyWhenConfirmed()
        Dim dir As String = FreshHost()
        EditorTests.OpenList("dogs")
        SaveAs("pets")
        Assert.That(Words(dir, "pets"), [Is].EqualTo({"beagle", "boxer", "collie", "poodle"}))
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: pets"))

        ' Sports in capitals still matches sports, so the replace question comes; Cancel leaves
        ' sports.txt alone and keeps pets current.
        Answer(Forms.frmReplaceReally, Sub() Forms.frmReplaceReally.cmdCancel.PerformClick())
        SaveAs("Sports")
        Assert.That(Words(dir, "sports"), [Is].EqualTo({"golf", "hockey", "soccer", "tennis"}))
        Assert.That(glbCurrentCategory, [Is].EqualTo("pets"))

        Answer(Forms.frmReplaceReally, Sub()
                                           Assert.That(Forms.frmReplaceReally.Label1.Text, Does.StartWith("'sports' is already a category."))
                                           Forms.frmReplaceReally.cmdOK.PerformClick()
                                           ' As on Windows, the closing dialog's owner is activated before its OK goes on.
                                           Reactivate(Forms.frmSaveAs)
                                       End Sub)
        SaveAs("sports")
        ' Confirming overwrites sports with the open list's words, and the list file keeps one
        ' sports entry with pets added at its end.
        Assert.That(Words(dir, "sports"), [Is].EqualTo({"beagle", "boxer", "collie", "poodle"}))
        Assert.That(Lists(dir), [Is].EqualTo({"animals", "dogs", "fruits and veggies", "sports", "pets"}))
    End Sub

    <Test>
    Public Sub AChangedListIsSavedOnYesAndNotOnNo()
        Dim dir As String = FreshHost()
        For Each yes As Boolean In {False, True}
            ' Clearing the flag before reopening dogs keeps the second pass's OpenList from asking
            ' frmAreYouSure, which would have no Answer queued then.
            glbFileModifiedSinceLastSave = False
            EditorTests.OpenList("dogs")
            Main.txtEditor.Text = "pug"
            glbFileModifiedSinceLastSave = True
            ' With the flag set, opening asks whether to save, and frmOpen is then cancelled; No
            ' leaves dogs.txt as it was, and Yes saves pug.
            Answer(Forms.frmAreYouSure, Sub() If yes Then Forms.frmAreYouSure.cmdOK.PerformClick() Else Forms.frmAreYouSure.cmdCancel.PerformClick())
            Answer(Forms.frmOpen, Sub() Forms.frmOpen.cmdCancel.PerformClick())
            Main.mnuOpen_Click(Nothing, Nothing)
            Assert.That(Words(dir, "dogs"), [Is].EqualTo(If(yes, {"pug"}, {"beagle", "boxer", "collie", "poodle"})))
        Next
    End Sub

    <Test>
    Public Sub AboutShowsTheNameAndVersion()
        FreshHost()
        Dim shown As String = Nothing
        Answer(Forms.frmAbout, Sub()
                                   ' The label is read inside act, while frmAbout is still open.
                                   shown = Forms.frmAbout.Label1.Text
                                   Forms.frmAbout.cmdOK.PerformClick()
                               End Sub)
        Main.mnuHelpAbout_Click(Nothing, Nothing)
        Assert.That(shown, Does.StartWith("Word List Manager").And.Contain("Version 1.0.0.0"))
    End Sub
End Class
