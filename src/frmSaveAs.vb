Friend Class frmSaveAs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Close only hides a dialog shown with ShowDialog, so the form object and its controls live on for
    ''' the next showing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Names of one character are ignored, and the form just closes without saving.
        If Len(txtName.Text) > 1 Then ' two letters minimum
            ' The match ignores case, so "Dogs" finds "dogs"; the save goes on only if the replace
            ' dialog sets glbConfirmReplace back to True.
            If Inlist(txtName.Text, glbVocabPathNames, glbNumVocabPathNames) > 0 Then
                glbConfirmReplace = False
                frmReplaceReally.ShowDialog()
                If glbConfirmReplace = False Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            glbCurrentCategory = txtName.Text
            frmMain.txtEditor_SaveEntries()
            frmMain.lblCategoryLabel.Text = "category: " & txtName.Text
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs when the form is shown, so each showing starts with an empty box, and a name being typed
    ''' or confirmed survives the form being activated again.
    ''' </summary>
    Private Sub frmSaveAs_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        txtName.Text = ""
        txtName.Focus()
    End Sub

    Private Sub txtName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        If eventArgs.KeyChar = Chr(13) Then
            cmdOK_Click(cmdOK, New System.EventArgs())
        Else
            NameKeyPress(txtName, eventArgs)
        End If
    End Sub

End Class
