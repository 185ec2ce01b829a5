''' <summary>
''' Round-trips lists through the export file, whose sections are a ***name line followed by words.
''' It also checks how ImportCategories handles duplicate names, bad files and a name that points
''' outside the categories folder. ImportFile makes the input files, and Answer clicks through
''' frmExport, frmDuplicate and frmRename.
''' </summary>
Public Class ImportExportTests

    ''' <summary>
    ''' Each call gets a new GUID-named .fse file in the temp folder, and with no lines the file is
    ''' empty.
    ''' </summary>
    Private Function ImportFile(ByVal ParamArray lines() As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".fse")
        System.IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    <Test>
    Public Sub ExportOfTwoListsImportsIntoAFreshHostAsTheSameLists()
        Dim dir As String = FreshHost()
        System.IO.File.WriteAllLines(Path.Combine(dir, "Vocab Categories", "birds.txt"), {"robin", "crow"})
        System.IO.File.WriteAllLines(Path.Combine(dir, "Vocab Categories", "fish.txt"), {"trout"})
        ' Appending to VocabularyLists.txt is enough, since frmExport rereads the list each time
        ' it is shown.
        System.IO.File.AppendAllLines(Path.Combine(dir, "VocabularyLists.txt"), {"birds", "fish"})
        Dim file As String = ImportFile()
        Answer(Forms.frmExport, Sub()
                                    ' fish is chosen before birds, but SelectedItems follows item
                                    ' order, so birds is exported first.
                                    Forms.frmExport.List1.SelectedItems.Add("fish")
                                    Forms.frmExport.List1.SelectedItems.Add("birds")
                                    ' As after the file dialog closes, the chosen lists stay chosen.
                                    Reactivate(Forms.frmExport)
                                    ' Calling ExportCategories directly skips the save dialog that
                                    ' cmdOK would show; Cancel then closes the form.
                                    Forms.frmExport.ExportCategories(file)
                                    Forms.frmExport.cmdCancel.PerformClick()
                                End Sub)
        Main.mnuExport_Click(Nothing, Nothing)
        Assert.That(System.IO.File.ReadAllLines(file), [Is].EqualTo({"***birds", "robin", "crow", "***fish", "trout"}))

        ' A second FreshHost gives a new copy without birds or fish, and imported names are added
        ' to the list in file order.
        Dim fresh As String = FreshHost()
        ImportCategories(file)
        Assert.That(Words(fresh, "birds"), [Is].EqualTo({"robin", "crow"}))
        Assert.That(Words(fresh, "fish"), [Is].EqualTo({"trout"}))
        Assert.That(Lists(fresh), [Is].EqualTo({"animals", "dogs", "fruits and veggies", "sports", "birds", "fish"}))
    End Sub

    <Test>
    Public Sub AnImportedNameThatExistsIsReplacedRenamedOrSkipped()
        Dim dir As String = FreshHost()
        Answer(Forms.frmDuplicate, Sub() Forms.frmDuplicate.cmdReplace.PerformClick())
        ' Replace overwrites dogs, and both the section name and the word arrive in lowercase.
        ImportCategories(ImportFile("***Dogs", "Pug"))
        Assert.That(Words(dir, "dogs"), [Is].EqualTo({"pug"}))

        ' The second duplicate of one file is skipped; its question is read as the dialog shows,
        ' before Answer gives it an activation.
        Dim asked As String = Nothing
        Dim onShow As EventHandler = Sub() If Forms.frmDuplicate.Visible Then asked = Forms.frmDuplicate.lblDir1.Text
        ' The first duplicate, animals, is renamed through frmRename; the next showing, for
        ' sports, is answered by Skip, which is queued only after the first answer.
        Answer(Forms.frmDuplicate, Sub()
                                       Forms.frmDuplicate.cmdRename.PerformClick()
                                       AddHandler Forms.frmDuplicate.VisibleChanged, onShow
                                       Answer(Forms.frmDuplicate, Sub() Forms.frmDuplicate.cmdSkip.PerformClick())
                                   End Sub)
        ' The typed name Wild becomes the list wild, holding gnu, while animals and sports keep
        ' their own words.
        Answer(Forms.frmRename, Sub()
                                    TypeInto(Forms.frmRename.txtName, "Wild")
                                    Forms.frmRename.cmdOK.PerformClick()
                                End Sub)
        ImportCategories(ImportFile("***animals", "Gnu", "***sports", "Luge"))
        RemoveHandler Forms.frmDuplicate.VisibleChanged, onShow
        ' The question shows the duplicate name on a line of its own.
        Assert.That(asked, Does.Contain(Environment.NewLine & "sports" & Environment.NewLine))
        Assert.That(Words(dir, "wild"), [Is].EqualTo({"gnu"}))
        Assert.That(Words(dir, "animals"), [Is].EqualTo({"cat", "cow", "horse", "rabbit", "zebra"}))
        Assert.That(Words(dir, "sports"), [Is].EqualTo({"golf", "hockey", "soccer", "tennis"}))
        Assert.That(Lists(dir), [Is].EqualTo({"animals", "dogs", "fruits and veggies", "sports", "wild"}))
    End Sub

    <Test>
    Public Sub AnEmptyFileOrOneThatDoesNotStartWithAsterisksIsRefused()
        Dim dir As String = FreshHost()
        Dim file As String = ImportFile("birds", "robin")
        Dim empty As String = ImportFile()
        AnswerMessageBox()
        ' An empty file gets the couldn't-open message, and a file not starting with *** gets the
        ' errors message; neither adds a list or a file.
        ImportCategories(empty)
        Assert.That(MessageShown, [Is].EqualTo("couldn't open import file " & empty))
        ' The empty file was closed again, so the next file is read.
        AnswerMessageBox()
        ImportCategories(file)
        Assert.That(MessageShown, [Is].EqualTo(file & " has errors in it."))
        Assert.That(Lists(dir), [Is].EqualTo({"animals", "dogs", "fruits and veggies", "sports"}))
        Assert.That(Directory.GetFiles(Path.Combine(dir, "Vocab Categories")).Length, [Is].EqualTo(4))
    End Sub

    <Test>
    Public Sub ASectionNamedOutsideTheCategoriesFolderIsSkipped()
        Dim dir As String = FreshHost()
        ' A section named ..\x is skipped and writes no x.txt beside the lists, while the Birds
        ' section after it is still imported.
        ImportCategories(ImportFile("***..\x", "word", "***Birds", "robin"))
        Assert.That(System.IO.File.Exists(Path.Combine(dir, "x.txt")), [Is].False)
        Assert.That(Words(dir, "birds"), [Is].EqualTo({"robin"}))
        Assert.That(Lists(dir), [Is].EqualTo({"animals", "dogs", "fruits and veggies", "sports", "birds"}))
        ' After sports is deleted, birds still opens by name.
        EditorTests.DeleteList("sports")
        EditorTests.OpenList("birds")
        Assert.That(Main.lblCategoryLabel.Text, [Is].EqualTo("category: birds"))
    End Sub
End Class
