Friend Class frmExport
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With nothing chosen, or the file dialog canceled, the dialog stays open and nothing is written.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If List1.SelectedItems.Count = 0 Then Exit Sub

        cd1Save.Title = "Export file"
        cd1Save.Filter = "Fs Export file (*.fse)|*.fse"
        cd1Save.FileName = ""
        If cd1Save.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        ExportCategories(cd1Save.FileName)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes each chosen list as a line "***name" followed by its words, one a line, which is the
    ''' form that ImportCategories reads.
    ''' </summary>
    Friend Sub ExportCategories(ByVal exportFile As String)
        Dim catFileName As String = ""

        On Error GoTo couldNotExport
        FileOpen(6, exportFile, OpenMode.Output)
        For Each category As String In List1.SelectedItems
            PrintLine(6, "***" & category)
            catFileName = glbFingerspellerAppPath & "\Vocab Categories\" & category & ".txt"
            FileOpen(5, catFileName, OpenMode.Input)
            Do While Not EOF(5)
                PrintLine(6, LineInput(5))
            Loop
            FileClose(5)
        Next
        FileClose(6)
        Exit Sub

couldNotExport:
        FileClose(5)
        FileClose(6)
        MsgBox("could not export to " & exportFile & ".  Do you have proper permissions?", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Runs when the form is shown, so the list is reread for each showing, and the chosen lists
    ''' survive the form being activated again, as after the file dialog; clearing first keeps items
    ''' from doubling up.
    ''' </summary>
    Private Sub frmExport_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
        Dim j As Short

        If Not Visible Then Exit Sub

        ReadInListOfCategories()
        List1.Items.Clear()
        For j = 1 To glbNumVocabPathNames
            List1.Items.Add(glbVocabPathNames(j))
        Next j
    End Sub
End Class
