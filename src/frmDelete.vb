Imports System.IO

Friend Class frmDelete
	Inherits System.Windows.Forms.Form
	
	'===============================================================================
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Cancel is reported to the caller through frmMain.userCanceled. Close only hides a dialog
		' shown with ShowDialog, so Activated refills the list the next time it is shown.
		frmMain.userCanceled = True
		Me.Close()
	End Sub
	
	'===============================================================================
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim index As Short
		Dim ListString As String

		index = List1.SelectedIndex
		' SelectedIndex is -1 when nothing is selected, and OK then does nothing.
		If index < 0 Then Exit Sub
		ListString = List1.Items.Item(index).ToString

		If ListString = "" Then Exit Sub
		deleteCategory(ListString)
		frmMain.lblVisibleHelp.Text = glbVisibleHelp(1)
		' deleteCategory empties glbCurrentCategory when it deleted the open list. The edits of
		' another list that is open stay unsaved.
		If glbCurrentCategory = "" Then glbFileModifiedSinceLastSave = False
		' Tells the caller a category was really deleted.
		frmMain.userCanceled = False
		Me.Close()
	End Sub
	
	'===============================================================================
	Private Sub deleteCategory(ByRef Category As String)
		Dim CategoryIndex As Short
		Dim CategoryFileName As String
		
		On Error GoTo ErrorHandler
		' OpenMode.Output truncates VocabularyLists.txt. The list is rebuilt from
		' glbVocabPathNames without the chosen category, and the match ignores case.
		FileOpen(6, glbFingerspellerAppPath & "\VocabularyLists.txt", OpenMode.Output)
		
		For CategoryIndex = 1 To glbNumVocabPathNames
			'copy everything except the designated category to the new file
			If (LCase(glbVocabPathNames(CategoryIndex)) <> LCase(Category)) Then
				' Names are always written in lower case, so any original casing is lost in the
				' file.
				PrintLine(6, LCase(glbVocabPathNames(CategoryIndex)))
			End If
		Next CategoryIndex
		FileClose(6)
		' Rereads the names, so a later save does not write the deleted one back.
		ReadInListOfCategories()
		
		'If it is not an original data file, delete it.
		If Inlist(Category, glbOriginalDataFiles, glbNOriginalDataFiles) <= 0 Then
			
			' Only files not in glbOriginalDataFiles reach this line, so built-in lists keep their
			' file.
			CategoryFileName = glbFingerspellerAppPath & "\Vocab Categories\" & Category & ".txt"
			
			' From here on a failure reports the category file instead of the list. Either handler
			' ends the whole program.
			On Error GoTo Cant_Delete_File
			
			If File.Exists(CategoryFileName) Then File.Delete(CategoryFileName)
			
		End If
		
		'If the category just deleted is the current category, then clear the textbox, 'glbcurrentcategory', and disable mnuSave.
		If LCase(Category) = LCase(glbCurrentCategory) Then
			
			' Reached only when the deleted category is the one open in the editor.
			frmMain.lblCategoryLabel.Text = ""
			
			glbCurrentCategory = ""
			
			frmMain.txtEditor.Text = ""
			
			frmMain.txtEditor.Visible = False
			
			frmMain.mnuDisable_EditSave()
			
		End If
		
		Exit Sub

ErrorHandler: 
		MsgBox("could not write VocabularyLists.txt.  Do you have permission?", MsgBoxStyle.Critical)
		End
		
Cant_Delete_File: 
		MsgBox("could not delete " & CategoryFileName & ".  Do you have permissions?", MsgBoxStyle.Critical)
		End
	End Sub
	
	'=================================================================================
	Private Sub frmDelete_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim index As Short
		
		' Reloads the categories from disk so the list matches the current file.
		ReadInListOfCategories()
		List1.Items.Clear()
		
		For index = 1 To glbNumVocabPathNames
			List1.Items.Add(glbVocabPathNames(index))
		Next index
	End Sub
	
End Class
