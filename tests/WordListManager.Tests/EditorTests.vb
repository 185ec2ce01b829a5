''' <summary>
''' Opens and deletes lists by picking a name in frmOpen or frmDelete and clicking OK through
''' Answer, then checks the editor, menus, globals and the files read back by Words and Lists.
''' OpenList and DeleteList queue the answer before calling the menu handler that shows the dialog.
''' DialogTests and ImportExportTests use them too.
''' </summary>
Public Class EditorTests

    Public Shared Sub OpenList(ByVal name As String)
        Answer(Forms.frmOpen, Sub()
                                  Forms.frmOpen.List1.SelectedItem = name
                                  Forms.frmOpen.cmdOK.PerformClick()
                              End Sub)
        Main.mnuOpen_Click(Nothing, Nothing)
    End Sub

    Public Shared Sub DeleteList(ByVal name As String)
        Answer(Forms.frmDelete, Sub()
                                    Forms.frmDelete.List1.SelectedItem = name
                                    Forms.frmDelete.cmdOK.PerformClick()
                                End Sub)
        Main.mnuDeleteList_Click(Nothing, Nothing)
    End Sub

    <Test>
    Public Sub OpenLoadsTheWordsIntoTheEditor()
        FreshHost()
        OpenList("dogs")
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: dogs"))
        Assert.That(Main.txtEditor.Visible, [Is].True)
        ' Splitting on both CR and LF and dropping empty parts makes the check hold for either
        ' line ending.
        Assert.That(Main.txtEditor.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries), [Is].EqualTo({"beagle", "boxer", "collie", "poodle"}))
        Assert.That(Main.mnuSave.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub NeverMindLeavesTheEditorAsItWas()
        FreshHost()
        OpenList("dogs")
        Answer(Forms.frmOpen, Sub() Forms.frmOpen.cmdCancel.PerformClick())
        Main.mnuOpen_Click(Nothing, Nothing)
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: dogs"))
        Assert.That(Main.txtEditor.Text, Does.StartWith("beagle"))
    End Sub

    <Test>
    Public Sub SaveWritesTheWordsOneALineLowercasedWithoutBlankLines()
        Dim dir As String = FreshHost()
        OpenList("dogs")
        ' Mixed case, blank lines made with CRLF and with LF alone, and a trailing break are
        ' expected to save as beagle, pug, collie.
        Main.txtEditor.Text = "Beagle" & vbCrLf & vbCrLf & "PUG" & vbLf & vbLf & "collie" & vbCrLf
        AnswerMessageBox()
        Main.mnuSave_Click(Nothing, Nothing)
        Assert.That(MessageShown, [Is].EqualTo("Word list was saved."))
        Assert.That(Words(dir, "dogs"), [Is].EqualTo({"beagle", "pug", "collie"}))
        Assert.That(Lists(dir), Does.Contain("dogs"))

        ' A list longer than 32767 characters takes a word at its end and is saved whole.
        Main.txtEditor.Text = Replace(Space(1000), " ", StrDup(33, "a") & vbCrLf)
        Main.txtEditor.Select(Main.txtEditor.TextLength, 0)
        Main.txtEditor.SelectedText = "pug"
        AnswerMessageBox()
        Main.mnuSave_Click(Nothing, Nothing)
        Assert.That(Words(dir, "dogs").Length, [Is].EqualTo(1001))
    End Sub

    <Test>
    Public Sub UndoAndRedoStepThroughChangesAndStopAtEitherEnd()
        FreshHost()
        OpenList("dogs")
        Dim loaded As String = Main.txtEditor.Text
        Main.txtEditor.Text = "a"
        Main.txtEditor.Text = "ab"
        ' Each assignment to Text is one undo step: undo from ab gives a, then the loaded words,
        ' and a third undo changes nothing.
        Main.mnuUndo_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo("a"))
        Main.mnuUndo_Click(Nothing, Nothing)
        Main.mnuUndo_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo(loaded))
        ' Three redos pass from the loaded words through a to ab, the last changing nothing; after
        ' a new change, undo then redo returns to it.
        Main.mnuRedo_Click(Nothing, Nothing)
        Main.mnuRedo_Click(Nothing, Nothing)
        Main.mnuRedo_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo("ab"))
        Main.txtEditor.Text = "abc"
        Main.mnuUndo_Click(Nothing, Nothing)
        Main.mnuRedo_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo("abc"))
    End Sub

    <Test>
    Public Sub CutCopyAndPasteGoThroughTheClipboard()
        FreshHost()
        OpenList("dogs")
        Main.txtEditor.Text = "cat" & vbCrLf & "dog"
        ' Index 5 is just past cat and its CRLF, so the selection is dog.
        Main.txtEditor.Select(5, 3)
        Main.mnuCut_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo("cat" & vbCrLf))
        Assert.That(Clipboard.GetText(), [Is].EqualTo("dog"))
        Main.txtEditor.Select(0, 3)
        Main.mnuCopy_Click(Nothing, Nothing)
        Assert.That(Clipboard.GetText(), [Is].EqualTo("cat"))
        Main.txtEditor.Select(0, 0)
        ' An empty selection at 0 makes paste a plain insert, giving catcat.
        Main.mnuPaste_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo("catcat" & vbCrLf))
        Assert.That(glbFileModifiedSinceLastSave, [Is].True)
        ' With nothing selected, copy and cut change nothing.
        Main.mnuCopy_Click(Nothing, Nothing)
        Main.mnuCut_Click(Nothing, Nothing)
        Assert.That(Main.txtEditor.Text, [Is].EqualTo("catcat" & vbCrLf))
    End Sub

    <Test>
    Public Sub TypedCapitalGoesInLowercaseAndSpaceOrDigitIsRefused()
        FreshHost()
        OpenList("dogs")
        Main.txtEditor.Select(0, 0)
        ' Q goes in as q, and the space, the digit and the period are all refused, so only q lands
        ' before beagle.
        TypeInto(Main.txtEditor, "Q 1.")
        Assert.That(Main.txtEditor.Text, Does.StartWith("qbeagle"))
        Assert.That(glbFileModifiedSinceLastSave, [Is].True)
    End Sub

    <Test>
    Public Sub DeleteRemovesAUserListsFileKeepsAnOriginalsAndSaveDoesNotBringThemBack()
        Dim dir As String = FreshHost()
        DialogTests.NewList("Birds")
        Main.txtEditor.Text = "robin"
        Main.txtEditor_SaveEntries()
        ' Deleting animals drops its name from VocabularyLists.txt, while animals.txt stays on
        ' disk.
        DeleteList("animals")
        ' A name typed with capitals is kept in lowercase, and its list still opens.
        Assert.That(Lists(dir), [Is].EqualTo({"dogs", "fruits and veggies", "sports", "birds"}))
        OpenList("birds")
        Assert.That(Main.txtEditor.Text, Does.StartWith("robin"))
        OpenList("dogs")
        ' dogs is opened first, so the list being deleted is not the open one; birds.txt goes, and
        ' a later save of dogs adds neither name back.
        DeleteList("birds")
        Assert.That(System.IO.File.Exists(Path.Combine(dir, "Vocab Categories", "birds.txt")), [Is].False)
        Assert.That(System.IO.File.Exists(Path.Combine(dir, "Vocab Categories", "animals.txt")), [Is].True)
        Assert.That(Lists(dir), [Is].EqualTo({"dogs", "fruits and veggies", "sports"}))
        Main.txtEditor_SaveEntries()
        Assert.That(Lists(dir), [Is].EqualTo({"dogs", "fruits and veggies", "sports"}))
    End Sub

    <Test>
    Public Sub DeletingTheOpenListClearsTheEditor()
        FreshHost()
        OpenList("sports")
        glbFileModifiedSinceLastSave = True
        ' Deleting a list other than the open one leaves the modified flag set; deleting the open
        ' one clears it, empties the category, hides the editor and disables Save.
        DeleteList("dogs")
        Assert.That(glbFileModifiedSinceLastSave, [Is].True)
        DeleteList("sports")
        Assert.That(glbFileModifiedSinceLastSave, [Is].False)
        Assert.That(glbCurrentCategory, [Is].EqualTo(""))
        Assert.That(Main.txtEditor.Visible, [Is].False)
        Assert.That(Main.mnuSave.Enabled, [Is].False)
    End Sub
End Class
