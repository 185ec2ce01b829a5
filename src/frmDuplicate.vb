''' <summary>
''' Asks what to do with an imported category whose name is already in use, and reports the choice
''' through the shared SkipCategory and glbImportedCategory. Replace clears SkipCategory. Rename
''' shows frmRename, and if the new name is accepted it stores that name lowercased in
''' glbImportedCategory and clears SkipCategory. Skip closes without touching either value. Rename
''' keeps this dialog open when the name is refused.
''' </summary>
Friend Class frmDuplicate
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdRename_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRename.Click
		
		' Reset before the dialog opens, so a True left over from an earlier rename cannot pass
		' the check below.
		UserSuppliedNewName = False
		
		frmRename.ShowDialog()
		
		' A name of one character fails this length test.
		If (UserSuppliedNewName = True) AndAlso (Len(frmRename.txtName.Text) > 1) Then
			
			With frmRename.txtName
				If Inlist(.Text, glbVocabPathNames, glbNumVocabPathNames) <= 0 Then
					glbImportedCategory = LCase(frmRename.txtName.Text)
					SkipCategory = False
					Me.Close()
				End If
			End With
			
		End If
	End Sub
	
	Private Sub cmdReplace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReplace.Click
		SkipCategory = False
		Me.Close()
	End Sub
	
	Private Sub cmdSkip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSkip.Click
		' SkipCategory keeps the value it had before the dialog was shown.
		Me.Close()
	End Sub
	
	Private Sub frmDuplicate_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated, MyBase.VisibleChanged
		' Rebuilt at every showing, because the closed dialog is shown again for each duplicate. Under
		' Mono a showing right after frmRename has closed gets no Activated, but VisibleChanged comes.
		lblDir1.Text = "Unfortunately," & Environment.NewLine & Environment.NewLine & glbImportedCategory & Environment.NewLine & Environment.NewLine & "is already a category. What would you like to do?" & Environment.NewLine & Environment.NewLine & "*  Replace the old category with the imported category" & Environment.NewLine & "*  Give the imported category a new name" & Environment.NewLine & "*  Just skip the imported category."
	End Sub
End Class
