' Main editor window for word lists, where each category is a text file of lowercased lines under
' the "Vocab Categories" folder of the path found at load, and VocabularyLists.txt in that path is
' rewritten from glbVocabPathNames on each save. When the text is modified, the Exit, Export,
' Import, New and Open handlers first offer to save it through frmAreYouSure. They then hand off
' to other dialogs and shared glb variables. Open and New afterwards show the editor, enable the
' menus and reset the undo history. txtEditor takes only lowercase letters, line breaks and
' backspace from the keyboard, and every text change outside an undo or redo is pushed onto the
' TextState history, which is recorded only after frmMain_Load has finished.
Option Strict Off
Option Explicit On
Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	
    
	
	''' <summary>
	''' Public so other forms can set it before they load text into txtEditor. txtEditor_TextChanged
	''' clears it on the next change, after that change has already been pushed onto the history.
	''' </summary>
	Public ProgramMadeChange As Boolean
	''' <summary>
	''' Index 0 holds the text as last loaded or saved, or the oldest state kept once the history is
	''' full. Indices 1 to nTextChanges hold later states, with iCurrentTextChange between 0 and
	''' nTextChanges.
	''' </summary>
	Private TextState(10000) As String
    ''' <summary>
    ''' Caret position saved with the entry of TextState at the same index, and put back by undo and
    ''' redo.
    ''' </summary>
    Private TextInsertionPoint(10000) As Integer
    ''' <summary>
    ''' Highest index holding a state. A new edit sets it to iCurrentTextChange, which ends redo at
    ''' that point.
    ''' </summary>
    Private nTextChanges As Short
	Private iCurrentTextChange As Short 'points to element of TextState()
    ''' <summary>
    ''' Set just before undo or redo assigns txtEditor.Text, so the TextChanged that follows clears
    ''' it instead of pushing the restored text as a new state.
    ''' </summary>
    Private UndoRedoOperation As Boolean
    ''' <summary>
    ''' Stays False until frmMain_Load has finished, so text changes during setup do not touch the
    ''' history.
    ''' </summary>
    Private isInitialized As Boolean = False

    ' ------------------------------------------------------------------------------
    ' Title: Open An Associated Help File .NET
    ' Description: Pass the full path and name of the help file
    '              including the file name extension ( .hlp, .chm)    
    ' ------------------------------------------------------------------------------
    Private Declare Function HtmlHelpTopic Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hWnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As String) As Integer



    ''' <summary>
    ''' Reset to False before frmAreYouSure is shown, and a save happens only if it is True once
    ''' that dialog closes.
    ''' </summary>
    Public YesImSure As Boolean
    ''' <summary>
    ''' Reset before frmOpen is shown. If it is True afterwards, mnuOpen_Click leaves the label,
    ''' editor and history as they were.
    ''' </summary>
    Public userCanceled As Boolean

    Sub mnuCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopy.Click
        My.Computer.Clipboard.Clear()
        ' SetText refuses empty text, so with nothing selected the clipboard is just emptied.
        If txtEditor.SelectedText <> "" Then My.Computer.Clipboard.SetText(txtEditor.SelectedText)
    End Sub

    Sub mnuCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCut.Click

        ' As in mnuCopy_Click, the clipboard is emptied even with nothing selected. Setting
        ' SelectedText to "" then removes the selection and raises TextChanged, which records an
        ' undo state when text was removed.
        My.Computer.Clipboard.Clear()
        If txtEditor.SelectedText <> "" Then My.Computer.Clipboard.SetText(txtEditor.SelectedText)
        txtEditor.SelectedText = ""
        glbFileModifiedSinceLastSave = True
    End Sub

    Sub mnuDeleteList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeleteList.Click

        frmDelete.ShowDialog()
    End Sub

    Public Sub mnuEnable_All()
        mnuSave.Enabled = True
        mnuSaveAs.Enabled = True
        mnuExport.Enabled = True
        mnuEdit.Enabled = True
        mnuUndo.Enabled = True
        mnuRedo.Enabled = True
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
        mnuDeleteList.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns off seven items, while Export, the Edit menu itself and Delete List keep their state.
    ''' </summary>
    Public Sub mnuDisable_EditSave()

        mnuSave.Enabled = False
        mnuSaveAs.Enabled = False
        mnuUndo.Enabled = False
        mnuRedo.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False

    End Sub

    Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        If glbFileModifiedSinceLastSave = True Then
            YesImSure = False

            ' End below stops the program whether or not the save ran, so if the dialog leaves
            ' YesImSure False the changes are discarded.
            frmAreYouSure.ShowDialog()

            If YesImSure = True Then
                txtEditor_SaveEntries()
            End If

        End If

        End
    End Sub

    Sub mnuExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport.Click
        If glbFileModifiedSinceLastSave = True Then
            YesImSure = False

            frmAreYouSure.ShowDialog()

            If YesImSure = True Then
                Call txtEditor_SaveEntries()
                ' txtEditor_SaveEntries already clears the flag and resets the history on success
                ' and stops the program on failure, so these two lines repeat its last steps.
                glbFileModifiedSinceLastSave = False
                SetUpUndoStack()
            End If

        End If

        ' The export dialog opens whether or not the user chose to save.
        frmExport.ShowDialog()
    End Sub

    Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click

        frmAbout.ShowDialog()

    End Sub

    Sub mnuHelpContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpContents.Click
        ' Command 0 asks HtmlHelp to display the topic named in dwData.
        Const HH_DISPLAY_TOPIC As Short = &H0S

        ' Errors raised by the call, such as hhctrl.ocx not being found, jump to NoHelp.
        On Error GoTo NoHelp

        ' An hWnd of 0 gives the help window no owner, and the help file is looked for in the
        ' program's own folder.
        HtmlHelpTopic(0, My.Application.Info.DirectoryPath & "\" & HelpFileName, HH_DISPLAY_TOPIC, "Introducing Word List Manager.htm")


        Exit Sub

NoHelp:
        MsgBox("help files not properly installed")
    End Sub

    Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click


        If glbFileModifiedSinceLastSave = True Then
            YesImSure = False

            frmAreYouSure.ShowDialog()

            If YesImSure = True Then
                Call txtEditor_SaveEntries()
                glbFileModifiedSinceLastSave = False
                SetUpUndoStack()
            End If
        End If


        ' From here any error, including one from ImportCategories, ends the handler silently at
        ' ImportCanceled.
        On Error GoTo ImportCanceled

        cd1Open.Title = "Import file"
        cd1Open.Filter = "Fs Export file (*.fse)|*.fse"
        ' Cleared first, so an empty name after the dialog means no file was picked.
        cd1Open.FileName = ""

        cd1Open.ShowDialog()

        If cd1Open.FileName = "" Then
            Exit Sub
        End If

        ' The extra parentheses pass a copy of the name, so a ByRef parameter cannot change the
        ' dialog's FileName.
        ImportCategories((cd1Open.FileName))
ImportCanceled:
    End Sub

    Sub mnuNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNew.Click

        If glbFileModifiedSinceLastSave = True Then
            YesImSure = False

            frmAreYouSure.ShowDialog()

            If YesImSure = True Then
                Call txtEditor_SaveEntries()
                glbFileModifiedSinceLastSave = False
                SetUpUndoStack()
            End If
        End If

        ' Cleared so that a non-empty name after the dialog shows one was entered.
        frmAddCategory.txtName.Text = ""

        frmAddCategory.ShowDialog()

        If frmAddCategory.txtName.Text <> "" Then
            ' The label uses glbCurrentCategory as it stands after the dialog, not txtName.
            lblCategoryLabel.Text = "category: " & LCase(glbCurrentCategory)
            ProgramMadeChange = True 'TO PREVENT "GET" FROM FILE
            txtEditor.Visible = True
            lblVisibleHelp.Text = glbVisibleHelp(2)
            mnuEnable_All()
            glbFileModifiedSinceLastSave = False
            ProgramMadeChange = True 'TO PREVENT "GET" FROM FILE
            ' Only a name that is not a category yet starts empty here; frmNewSure has already cleared
            ' or loaded the editor for one that is. Clearing raises TextChanged first. SetUpUndoStack
            ' then resets the history so the editor's text is the base.
            If Inlist(glbCurrentCategory, glbVocabPathNames, glbNumVocabPathNames) = 0 Then txtEditor.Text = ""
            SetUpUndoStack()
        End If

    End Sub

    Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click

        If glbFileModifiedSinceLastSave = True Then
            YesImSure = False

            frmAreYouSure.ShowDialog()

            If YesImSure = True Then
                txtEditor_SaveEntries()
                glbFileModifiedSinceLastSave = False
                SetUpUndoStack()
            End If
        End If

        userCanceled = False

        frmOpen.Label1.Text = "Select the word list you want:"
        frmOpen.Text = "Select a category"
        frmOpen.cmdCancel.Text = "Never Mind"

        frmOpen.ShowDialog()

        If userCanceled = True Then
            Exit Sub
        End If
        ' This handler does not read the list file itself. It relabels, shows the editor and
        ' resets the history around whatever text it finds.
        lblCategoryLabel.Text = "category: " & LCase(glbCurrentCategory)


        txtEditor.Visible = True
        lblVisibleHelp.Text = glbVisibleHelp(2)
        mnuEnable_All()
        glbFileModifiedSinceLastSave = False
        ' Resetting here makes the current text the base state, so undo cannot go back to the
        ' previous list.
        SetUpUndoStack()
    End Sub

    Sub mnuPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPaste.Click
        Dim iData As IDataObject
        iData = Clipboard.GetDataObject()

        If iData.GetDataPresent(DataFormats.Text) Then
            ' GetData with autoconvert True also accepts data that can be turned into text.
            ' KeyPress never sees pasted text, so it can hold any characters, but
            ' txtEditor_WriteVocabWords still lowercases each line on save.
            txtEditor.SelectedText = CStr(iData.GetData(DataFormats.Text, True))
            glbFileModifiedSinceLastSave = True

        End If
    End Sub

    Sub mnuRedo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRedo.Click
        ' At the newest state there is nothing to redo. Example: after two edits and one undo,
        ' iCurrentTextChange is 1 and nTextChanges is 2, so redo moves to 2 and restores
        ' TextState(2).
        If iCurrentTextChange = nTextChanges Then
            FlashNBeep(txtEditor)
            Exit Sub
        End If

        iCurrentTextChange = iCurrentTextChange + 1
        UndoRedoOperation = True
        txtEditor.Text = TextState(iCurrentTextChange)
        txtEditor.SelectionStart = TextInsertionPoint(iCurrentTextChange)

    End Sub

    Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        'SAVE THE CURRENT WORD LIST

        'WRITE THAT CURRENT WORD LIST FILE
        txtEditor_SaveEntries()

        ' Reached only after both files were written, since txtEditor_SaveEntries ends the program
        ' on any failure.
        MsgBox("Word list was saved.", MsgBoxStyle.OkOnly, "Success")

    End Sub

    Sub mnuSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAs.Click

        frmSaveAs.ShowDialog()

    End Sub

    Public Sub txtEditor_GetEntries(ByRef Category As String)
        Dim FileName As String
        ' The name is used as given, while txtEditor_SaveEntries writes to the lowercased name.
        FileName = glbFingerspellerAppPath & "\Vocab Categories\" & Category & ".txt"

        ' With no error handler here, a failure to open the file raises to the caller.
        FileOpen(5, FileName, OpenMode.Input)

        Dim InString, VocabString As String

        VocabString = ""
        Do While Not EOF(5)
            InString = LineInput(5)
            ' Each line becomes lowercase text plus Environment.NewLine plus an LF. Example: lines
            ' Cat and dog give cat CR LF LF dog CR LF LF on Windows, and the extra line ends are
            ' dropped again on save.
            VocabString = VocabString & LCase(InString) & Environment.NewLine & vbLf

        Loop
        FileClose(5)

        ' Set before the assignment so txtEditor_TextChanged sees it for the change that loading
        ' causes.
        ProgramMadeChange = True
        txtEditor.Text = VocabString


        txtEditor.Visible = True
        lblVisibleHelp.Text = glbVisibleHelp(2)
        mnuEnable_All()

    End Sub

    Public Sub txtEditor_SaveEntries()

        On Error GoTo ListFileFailed
        ' File 6 is opened for output, so VocabularyLists.txt is rewritten in full from
        ' glbVocabPathNames.
        FileOpen(6, glbFingerspellerAppPath & "\VocabularyLists.txt", OpenMode.Output) 'unless directory was messed with
        Dim i As Short
        For i = 1 To glbNumVocabPathNames
            PrintLine(6, glbVocabPathNames(i))
        Next i
        ' When Inlist gives zero or less for the current category, its lowercased name is added
        ' after the known ones. Example: with three names known and a new category, the file gets
        ' four lines.
        If Inlist(glbCurrentCategory, glbVocabPathNames, glbNumVocabPathNames) <= 0 Then
            PrintLine(6, LCase(glbCurrentCategory))
        End If
        FileClose(6)


        'WRITE THE GLOSS VOCAB FILE TO THE CURRENT VOCAB DIRECTORY
        Dim FileName As String
        FileName = glbFingerspellerAppPath & "\Vocab Categories\" & LCase(glbCurrentCategory) & ".txt"

        ' Switched only after the list file is closed, so failures from here on report the
        ' category file name.
        On Error GoTo CategoryFileFailed


        FileOpen(6, FileName, OpenMode.Output)
        txtEditor_WriteVocabWords()
        FileClose(6)


        ReadInListOfCategories()
        glbFileModifiedSinceLastSave = False
        ' On success the saved text becomes the new undo base.
        SetUpUndoStack()
        Exit Sub
ListFileFailed:
        ' Resume Next keeps a failing message box from raising again inside the handler, and End
        ' then stops the program.
        On Error Resume Next
        MsgBox("could not write VocabularyLists.txt.  Do you have permission?", MsgBoxStyle.Critical)
        End
CategoryFileFailed:
        On Error Resume Next
        MsgBox("could not write " & FileName & ".  Do you have permissions?", MsgBoxStyle.Critical)
        End
    End Sub
    ''' <summary>
    ''' Writes one lowercased line per CR- or LF-ended run of text to file 6, which the caller must already
    ''' have open. Empty runs are dropped, so blank lines never reach the file.
    ''' </summary>
    Private Sub txtEditor_WriteVocabWords()
        Dim beginIndex, CurIndex, StringLen As Integer
        Dim CurChar As String

        StringLen = Len(txtEditor.Text)
        ' beginIndex marks the first character of the current run, and Mid counts from 1.
        beginIndex = 1


        For CurIndex = 1 To StringLen
            CurChar = Mid(txtEditor.Text, CurIndex, 1)
            Select Case Asc(CurChar)
                Case 10, 13
                    ' A CR or an LF ends a word, and an empty run writes nothing, so a CR LF pair,
                    ' the lone LF of Mono's NewLine or the CR LF LF from loading ends just one word.
                    If beginIndex < CurIndex Then
                        PrintLine(6, LCase(Mid(txtEditor.Text, beginIndex, CurIndex - beginIndex)))
                    End If
                    beginIndex = CurIndex + 1
            End Select
        Next CurIndex

        ' After the loop CurIndex is StringLen + 1, so this writes a last run with no line end.
        ' Example: cat CR LF dog has length 8. The CR at 4 writes cat, the LF at 5 is an empty
        ' run, beginIndex becomes 6, and Mid(6, 3) writes dog. Empty text leaves CurIndex at 1 and
        ' writes nothing.
        If beginIndex < CurIndex Then
            PrintLine(6, LCase(Mid(txtEditor.Text, beginIndex, StringLen - beginIndex + 1)))
        End If

    End Sub
    Sub mnuUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUndo.Click

        Call PopUndoStack()

    End Sub

    Private Sub txtEditor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEditor.TextChanged
        If isInitialized = False Then Exit Sub
        If UndoRedoOperation Then
            UndoRedoOperation = False
            Exit Sub
        End If
        ' The push runs before the ProgramMadeChange check, so text set by the program is recorded
        ' too, and the check only clears the flag.
        Call PushUndoStack()
        If ProgramMadeChange Then
            ProgramMadeChange = False
            Exit Sub
        End If
    End Sub
    Private Sub txtEditor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEditor.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' A KeyAscii left at zero marks the key handled, so the text box drops it.
        Select Case KeyAscii
            ' Ctrl+C, Ctrl+V and Ctrl+X arrive as control characters 3, 22 and 24 and go to the
            ' menu handlers, and their KeyChar is passed on unchanged.
            Case 3 'control-c
                mnuCopy_Click(mnuCopy, New System.EventArgs())
            Case 22 'control-v
                mnuPaste_Click(mnuPaste, New System.EventArgs())
                glbFileModifiedSinceLastSave = True
            Case 24 ' control-x
                mnuCut_Click(mnuCut, New System.EventArgs())
                glbFileModifiedSinceLastSave = True
            Case 32 'spaces are not allowed
                KeyAscii = 0
                FlashNBeep(txtEditor)
            ' Replacing KeyChar makes the box insert the lowercase letter. Example: 65 (A) becomes
            ' 97 (a).
            Case 65 To 90 'capital letters
                KeyAscii = Asc(LCase(Chr(KeyAscii)))
                glbFileModifiedSinceLastSave = True
            Case 97 To 122 'lower-case letters
                glbFileModifiedSinceLastSave = True
            Case 10 'line feed
                glbFileModifiedSinceLastSave = True
            Case 13 'enter
                glbFileModifiedSinceLastSave = True
            Case 8 'backspace
                glbFileModifiedSinceLastSave = True
            ' Digits, punctuation and any other character are blocked with a flash and beep.
            Case Else 'disallow everything else
                KeyAscii = 0
                FlashNBeep(txtEditor)
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
    Private Sub SetUpUndoStack()
        ' Clears the history, so the current text is the only state and both undo and redo stop at
        ' it.
        nTextChanges = 0
        iCurrentTextChange = 0
        TextState(0) = txtEditor.Text
    End Sub

    ''' <summary>
    ''' A new change always becomes the top state, so any states that could have been redone are
    ''' lost. When all slots are in use, the oldest state is dropped to make room.
    ''' </summary>
    Private Sub PushUndoStack()
        ' When the current index reaches the last slot, 10000, every state moves down one and
        ' index 0 is dropped. The index then falls to 9999, so the new state still lands in slot
        ' 10000.
        If iCurrentTextChange = UBound(TextState) Then
            Array.Copy(TextState, 1, TextState, 0, UBound(TextState))
            Array.Copy(TextInsertionPoint, 1, TextInsertionPoint, 0, UBound(TextInsertionPoint))
            iCurrentTextChange = iCurrentTextChange - 1
        End If
        iCurrentTextChange = iCurrentTextChange + 1
        nTextChanges = iCurrentTextChange
        TextState(iCurrentTextChange) = txtEditor.Text
        TextInsertionPoint(iCurrentTextChange) = txtEditor.SelectionStart
    End Sub

    Private Sub PopUndoStack()
        ' Index 0 is the base state, so undo beeps there. Example: after two edits the index is 2,
        ' and undo restores TextState(1) with its caret position.
        If iCurrentTextChange <= 0 Then
            FlashNBeep(txtEditor)
            Exit Sub
        End If
        iCurrentTextChange = iCurrentTextChange - 1
        UndoRedoOperation = True
        txtEditor.Text = TextState(iCurrentTextChange)
        txtEditor.SelectionStart = TextInsertionPoint(iCurrentTextChange)
    End Sub

    ''' <summary>
    ''' End stops the whole program at once, so other open forms close with it and no save is
    ''' offered.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        glbFingerspellerAppPath = ""
        ' An empty result stops the program here, since every list file path is built on this one.
        glbFingerspellerAppPath = FindFingerspeller()

        If glbFingerspellerAppPath = "" Then
            MsgBox(" Fingerspeller not installed. ", MsgBoxStyle.Critical)
            End
        End If

        ' ACQUIRE USER INFO
        Dim user As Security.Principal.WindowsIdentity
        Dim role As Security.Principal.WindowsPrincipal
        Dim isAdmin As Boolean

        user = Security.Principal.WindowsIdentity.GetCurrent
        role = New Security.Principal.WindowsPrincipal(user)
        ' Only a non-administrator sees frmPermissions, and loading continues after it closes
        ' either way.
        isAdmin = role.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator)


        If Not (isAdmin) Then
            frmPermissions.ShowDialog()
        End If

        Show()

        Call InitializeOriginalVocabFileList()
        Call ReadInListOfCategories()
        Call InitializeVisibleHelpStrings()

        lblVisibleHelp.Text = glbVisibleHelp(1)


        ' The editor stays hidden until a list is opened or created.
        txtEditor.Visible = False

        ProgramMadeChange = False

        glbFileModifiedSinceLastSave = False
        lblCategoryLabel.Text = ""


        isInitialized = True
    End Sub
End Class
