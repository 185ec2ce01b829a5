''' <summary>
''' Shared state for the tool. The name arrays are used from index 1, and index 0 is never filled.
''' </summary>
Module wlmGlobals

    Public glbFingerspellerAppPath As String
    Public Const constmaxVocabFiles As Short = 10000
    Public glbNumVocabPathNames As Short
    Public glbCurrentCategory As String
    Public glbImportedCategory As String
    ''' <summary>
    ''' Slots 1 to glbNumVocabPathNames hold category names in the order read or added.
    ''' </summary>
    Public glbVocabPathNames(constmaxVocabFiles) As String
    Public glbOriginalDataFiles(100) As String
    Public glbNOriginalDataFiles As Short
    Public glbIsNewList As Boolean
    Public glbFileModifiedSinceLastSave As Boolean
    Public glbConfirmReplace As Boolean
    Public SkipCategory As Boolean
    Public UserSuppliedNewName As Boolean

    ''' <summary>
    ''' These are the ANSI entry points, with handles passed as 32-bit Integer values.
    ''' </summary>
    Private Declare Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As Integer) As Integer

    Public HelpFileName As String = "WordListManager.chm"
    Public glbVisibleHelp(50) As String

    ''' <summary>
    ''' Reads the 32-bit view of the App Paths key directly, under the entry for fstutor.exe.
    ''' </summary>
    Const constRegKeyPathName As String = "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\App Paths\fstutor.exe"
    Const constRegValPath As String = "PATH"
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002

    Private Const KEY_QUERY_VALUE As Integer = 1
    Private Const ERROR_SUCCESS As Short = 0
    Private Const REG_SZ As Short = 1
    Private Const REG_DWORD As Short = 4

    ''' <summary>
    ''' Returns the 1-based index of the first match among entries 1 to numInList, ignoring case, or
    ''' 0 when there is none or numInList is 0. For example, "DOGS" against list(1)="animals",
    ''' list(2)="dogs" gives 2.
    ''' </summary>
    Public Function Inlist(ByRef key As String, ByRef list() As String, ByRef numInList As Short) As Short
        Dim i As Short

        Inlist = 0
        For i = 1 To numInList
            If (LCase(key) = LCase(list(i))) Then
                Inlist = i
                Exit For
            End If
        Next
    End Function

    Public Sub InitializeOriginalVocabFileList()
        glbOriginalDataFiles(1) = "animals"
        glbOriginalDataFiles(2) = "Calendar"
        glbOriginalDataFiles(3) = "cartoons"
        glbOriginalDataFiles(4) = "dogs"
        glbOriginalDataFiles(5) = "First names"
        glbOriginalDataFiles(6) = "fruits and veggies"
        glbOriginalDataFiles(7) = "Last names"
        glbOriginalDataFiles(8) = "places"
        glbOriginalDataFiles(9) = "sports"
        glbNOriginalDataFiles = 9

    End Sub

    Public Sub InitializeVisibleHelpStrings()
        glbVisibleHelp(1) = Environment.NewLine & "Welcome to the Word List Manager." & Environment.NewLine _
         & Environment.NewLine & "To start making vocabulary lists, " & Environment.NewLine _
         & "click on 'File' and choose 'New' " & Environment.NewLine _
         & Environment.NewLine & "To change a current list," & Environment.NewLine _
         & "click on 'File' and choose 'Open' "

        glbVisibleHelp(2) = Environment.NewLine & "Type your words, one per line." & Environment.NewLine _
         & Environment.NewLine & "Please, no spaces, no numbers, no punctuation. " & Environment.NewLine _
         & Environment.NewLine & "To make changes, use the 'Edit' commands," & Environment.NewLine _
         & "the arrow keys, backspace or delete."

    End Sub

    ''' <summary>
    ''' Swaps the box's colours, beeps 300 times, then swaps them back, so the box ends in its own
    ''' colours.
    ''' </summary>
    Public Sub FlashNBeep(ByRef txtEnter As TextBox)
        Dim colr As Integer
        Dim times As Short

        'flash TextBox
        colr = ColorTranslator.ToOle(txtEnter.BackColor)
        With txtEnter
            .BackColor = txtEnter.ForeColor
            .ForeColor = ColorTranslator.FromOle(colr)
            ' Paints now, because the beep loop keeps the UI thread busy until it ends.
            .Refresh()
        End With
        'beep
        For times = 1 To 300
            Beep()
        Next
        'reverse the flash
        colr = ColorTranslator.ToOle(txtEnter.BackColor)
        With txtEnter
            .BackColor = txtEnter.ForeColor
            .ForeColor = ColorTranslator.FromOle(colr)
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' The rule for a typed category name: letters and space are kept only while the name stays within
    ''' 15 characters (what they type over goes), backspace always, and any other key is refused with
    ''' a flash and beeps.
    ''' </summary>
    Public Sub NameKeyPress(ByRef txtName As TextBox, ByVal eventArgs As KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If (((KeyAscii >= 97 And KeyAscii <= 122) Or (KeyAscii = 32) Or (KeyAscii >= 65 And KeyAscii <= 90)) AndAlso Len(txtName.Text) - txtName.SelectionLength < 15) Or (KeyAscii = 8) Then
            'do nothing
        Else
            KeyAscii = 0
            FlashNBeep(txtName)
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        ' Setting the code to zero alone would still pass a character; Handled stops the box from
        ' taking it.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds glbVocabPathNames from VocabularyLists.txt, keeping only names whose .txt file
    ''' exists in Vocab Categories.
    ''' </summary>
    Public Sub ReadInListOfCategories()
        Dim catFileName As String
        Dim nextCat As String
        Dim categoriesFolder As String

        On Error GoTo ReadExistingList

        FileOpen(5, glbFingerspellerAppPath & "\VocabularyLists.txt", OpenMode.Input)
        ' Reset only after the list file opens, so if it can't be opened the old count stays.
        glbNumVocabPathNames = 0
        Do While Not EOF(5)
            nextCat = LineInput(5)
            catFileName = glbFingerspellerAppPath & "\Vocab Categories\" & nextCat & ".txt"
            ' Dir gives "" when no file matches, so such names are dropped and later ones move
            ' down a slot.
            If Dir(catFileName) <> "" Then
                glbNumVocabPathNames = glbNumVocabPathNames + 1
                ' Checked before the store, so the index never passes the array's upper bound.
                If glbNumVocabPathNames > constmaxVocabFiles Then
                    MsgBox("exceed maximum number of vocabularly lists ( > " & constmaxVocabFiles & ")", MsgBoxStyle.Critical)
                    End
                End If
                glbVocabPathNames(glbNumVocabPathNames) = nextCat
            End If
        Loop
        FileClose(5)
        Exit Sub
ReadExistingList:
        ' Only a missing folder gives an empty result, and leads to creating it. GoTo -1 ends the
        ' active handler, so that from here any error ends the program with the permission message.
        categoriesFolder = Dir(glbFingerspellerAppPath & "\Vocab Categories", FileAttribute.Directory)
        On Error GoTo -1
        On Error GoTo FileErrorHandler
        If categoriesFolder = "" Then
            MkDir(glbFingerspellerAppPath & "\Vocab Categories\")
        End If
        Exit Sub
FileErrorHandler:
        MsgBox("Don't have permission to run this program.  Contact your system administrator.", MsgBoxStyle.Critical)
        End
    End Sub

    ''' <summary>
    ''' Each section starts with a line "***Name", and the nonblank lines after it are lowercased
    ''' into Vocab Categories\name.txt, the name lowercased too. For example, "***Birds", "Robin",
    ''' "", "Crow" writes birds.txt holding "robin" and "crow". A first line without "***" rejects
    ''' the file.
    ''' </summary>
    Public Sub ImportCategories(ByRef importFile As String)
        Dim catFileName As String
        Dim thisLine As String
        Dim i As Short

        On Error GoTo couldNotImport

        FileOpen(5, importFile, OpenMode.Input)
        SkipCategory = False
        thisLine = LineInput(5)
        If Mid(thisLine, 1, 3) <> "***" Then
            GoTo importNotOK
        Else 'start new list
            ' Takes everything after the three asterisks, so a bare "***" gives an empty name.
            glbImportedCategory = LCase(Mid(thisLine, 4, Len(thisLine) - 3))
            ' frmDuplicate opens with SkipCategory already True, and the section is written only
            ' if it comes back False.
            If Inlist(glbImportedCategory, glbVocabPathNames, glbNumVocabPathNames) > 0 Then
                SkipCategory = True
                frmDuplicate.ShowDialog()
            End If

            ' Built after the dialog, so a name changed there is the one used.
            catFileName = glbFingerspellerAppPath & "\Vocab Categories\" & glbImportedCategory & ".txt"
            ' A name that resolves outside the folder, for example through "..", makes the whole
            ' section be skipped.
            If Not IsInCategoriesFolder(catFileName) Then
                SkipCategory = True
            End If

            If SkipCategory Then
                'wait until next *** line
            Else
                ' An approved overwrite reuses its existing slot, and only new names are appended.
                If Inlist(glbImportedCategory, glbVocabPathNames, glbNumVocabPathNames) = 0 Then 'not already a file
                    glbNumVocabPathNames = glbNumVocabPathNames + 1 'starting a new file
                    glbVocabPathNames(glbNumVocabPathNames) = glbImportedCategory
                End If
                ' From here a failed open ends the program.
                On Error GoTo overwriteFailed
                FileOpen(6, catFileName, OpenMode.Output)
            End If

            Do While Not EOF(5)
                thisLine = LineInput(5)

                'if at *** line, then close the current file and start the next file
                If Mid(thisLine, 1, 3) = "***" Then
                    FileClose(6)
                    glbImportedCategory = LCase(Mid(thisLine, 4, Len(thisLine) - 3))
                    ' Reset for each section so one skip does not carry into the next header.
                    SkipCategory = False
                    If Inlist(glbImportedCategory, glbVocabPathNames, glbNumVocabPathNames) > 0 Then
                        SkipCategory = True
                        frmDuplicate.ShowDialog()
                    End If

                    catFileName = glbFingerspellerAppPath & "\Vocab Categories\" & glbImportedCategory & ".txt"
                    If Not IsInCategoriesFolder(catFileName) Then
                        SkipCategory = True
                    End If

                    If SkipCategory Then
                        'wait until next *** line
                    Else
                        If Inlist(glbImportedCategory, glbVocabPathNames, glbNumVocabPathNames) = 0 Then 'not already a file
                            glbNumVocabPathNames = glbNumVocabPathNames + 1 'starting a new file
                            glbVocabPathNames(glbNumVocabPathNames) = glbImportedCategory
                        End If
                        On Error GoTo overwriteFailed
                        FileOpen(6, catFileName, OpenMode.Output)
                    End If

                ElseIf Len(thisLine) > 0 Then 'line not empty, continue copying this line to the output file
                    If Not (SkipCategory) Then
                        PrintLine(6, LCase(thisLine))
                    End If
                End If
            Loop
            FileClose(6) 'close the last file read in
            FileClose(5) 'close the import file

            'write the complete list of vocabulary lists to VocabularyLists.txt
            On Error GoTo importFailed
            FileOpen(6, glbFingerspellerAppPath & "\VocabularyLists.txt", OpenMode.Output)
            For i = 1 To glbNumVocabPathNames
                PrintLine(6, glbVocabPathNames(i))
            Next i
            FileClose(6)

            ' The reread drops any name whose .txt file is absent.
            ReadInListOfCategories() 'update the list in frmMain
        End If

        Exit Sub

couldNotImport:
        ' File 5 is open when the failure came after the open, as with an empty file.
        FileClose(5)
        MsgBox("couldn't open import file " & importFile)
        Exit Sub
importNotOK:
        FileClose(5)
        MsgBox(importFile & " has errors in it.")
        Exit Sub
overwriteFailed:
        FileClose(6)
        FileClose(5)
        MsgBox("could not open " & catFileName & " for writing.  Do you have proper permissions?", MsgBoxStyle.Critical)
        End
importFailed:
        MsgBox("could not update " & glbFingerspellerAppPath & "\VocabularyLists.txt.  Do you have proper permissions?", MsgBoxStyle.Critical)
        End
    End Sub

    ''' <summary>
    ''' Both paths are made full so ".." segments count. The base keeps its trailing separator, so a
    ''' sibling such as "Vocab Categories2" fails the prefix test. An illegal name throws and counts
    ''' as outside.
    ''' </summary>
    Private Function IsInCategoriesFolder(ByVal catFileName As String) As Boolean
        Try
            Dim baseDir As String = System.IO.Path.GetFullPath(glbFingerspellerAppPath & "\Vocab Categories\")
            Return System.IO.Path.GetFullPath(catFileName).StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True with the value text in KeyVal, or False with KeyVal set to "". The key is
    ''' opened for querying only.
    ''' </summary>
    Function GetKeyValue(ByRef KeyRoot As Integer, ByRef KeyName As String, ByRef ValueName As String, ByRef KeyVal As String) As Boolean
        Dim i as Integer                                ' index counter
        Dim rc as Integer                               ' return number from API call
        Dim hKey as Integer                             ' handle to an open registry key
        Dim KeyValType as Integer                       ' data type of a registry key
        Dim tmpVal As String                            ' temporary registry key value
        Dim KeyValSize As Integer                       ' size of registry key variable

        '------------------------------------------------------------
        'Open RegKey under KeyRoot {HKEY_LOCAL_MACHINE}
        '------------------------------------------------------------


        rc = RegOpenKeyEx(KeyRoot, KeyName, 0, KEY_QUERY_VALUE, hKey) ' open the key


        If (rc <> ERROR_SUCCESS) Then GoTo GetKeyError

        ' KeyValSize goes in as the buffer size and comes back as the number of bytes written.
        tmpVal = New [String](ChrW(0), 1024)                     '1024, Length of blank string buffer 
        KeyValSize = 1024                                             '1024, Length of blank string buffer 

        'After we get the handle to the reg key we then want the query the 
        'key's value by calling the ApI function RegQueryValueEx

        '-----------------------------------------------------------
        ' Retrieve Registry Key Value...
        '-----------------------------------------------------------

        rc = RegQueryValueEx(hKey, ValueName, 0, KeyValType, tmpVal, KeyValSize) 'get key value

        If (rc <> ERROR_SUCCESS) Then GoTo GetKeyError

        ' For example, "C:\App" returned with KeyValSize 7 has a null at position 7 and is cut to
        ' its 6 characters.
        If (Asc(Mid(tmpVal, KeyValSize, 1)) = 0) Then  ' WIN95 adds null terminated string...
            tmpVal = Microsoft.VisualBasic.Left(tmpVal, KeyValSize - 1)                 ' null found, extract from string
        Else   ' WinNT does not null terminate string...
            tmpVal = Microsoft.VisualBasic.Left(tmpVal, KeyValSize)                     ' null not found, extract string only
        End If

        '------------------------------------------------------------
        ' determine key value type for conversion 
        '------------------------------------------------------------
        Select Case KeyValType                               ' search data types...
            Case REG_SZ                                     ' string registry key data type
                KeyVal = tmpVal                               ' copy string value
            Case REG_DWORD                                  ' double word registry key data type 
                ' DWORD bytes come least significant first, so reading from the end puts the high
                ' byte first.
                For i = Len(tmpVal) To 1 Step -1                 ' convert each bit
                    KeyVal = KeyVal + Right("0" & Hex(Asc(Mid(tmpVal, i, 1))), 2) ' two hex digits a byte
                Next
                KeyVal = "&H" + KeyVal                          ' convert double word to string
            Case Else
                KeyVal = tmpVal                               ' copy string value
        End Select

        GetKeyValue = True                                      'return success
        rc = RegCloseKey(hKey)                                 'close the key
        Exit Function                                           'exit

        '------------------------------------------------------------
        'Cleanup after an error has occured..
        '------------------------------------------------------------

GetKeyError:      ' cleanup after an error has occured...
        KeyVal = ""                                             'set for error
        GetKeyValue = False                                     'return failure
        rc = RegCloseKey(hKey)                                 'close the key
    End Function

    ''' <summary>
    ''' Returns the directory part of the PATH value, or "" when the key or value can't be read.
    ''' </summary>
    Public Function FindFingerspeller() As String
        Dim temp As String

        temp = ""
        FindFingerspeller = ""


        If GetKeyValue(HKEY_LOCAL_MACHINE, constRegKeyPathName, constRegValPath, temp) Then
            FindFingerspeller = System.IO.Path.GetDirectoryName(temp)
        End If

    End Function

End Module
