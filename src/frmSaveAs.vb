Friend Class frmSaveAs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides rather than closes, so the form object and its controls live on for the next showing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Hide()
	End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Names of one character are ignored, and the form just hides without saving.
        If Len(txtName.Text) > 1 Then ' two letters minimum
            ' The match ignores case, so "Dogs" finds "dogs"; the save goes on only if the replace
            ' dialog sets glbConfirmReplace back to True.
            If Inlist(txtName.Text, glbVocabPathNames, glbNumVocabPathNames) > 0 Then
                glbConfirmReplace = False
                frmReplaceReally.ShowDialog()
                If glbConfirmReplace = False Then
                    Me.Hide()
                    Exit Sub
                End If
            End If
            glbCurrentCategory = txtName.Text
            frmMain.txtEditor_SaveEntries()
            frmMain.lblCategoryLabel.Text = "category: " & txtName.Text
        End If
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Runs on every activation, so each showing starts with an empty box.
    ''' </summary>
    Private Sub frmSaveAs_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        txtName.Text = ""
        txtName.Focus()
    End Sub

    Private Sub txtName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        ' Letters, space and backspace are kept only while the box holds fewer than 15 characters.
        If KeyAscii = 13 Then
            cmdOK_Click(cmdOK, New System.EventArgs())
        ElseIf ((KeyAscii >= 97 And KeyAscii <= 122) Or (KeyAscii = 8) Or (KeyAscii = 32) Or (KeyAscii >= 65 And KeyAscii <= 90)) AndAlso Len(txtName.Text) < 15 Then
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

End Class
