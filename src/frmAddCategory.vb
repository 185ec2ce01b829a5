Friend Class frmAddCategory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty box tells mnuNew_Click that no list was started.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        txtName.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' A name that is already a category first asks frmNewSure whether to start it anew or edit it.
    ''' A name shorter than two letters is refused, and the dialog stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If Len(txtName.Text) < 2 Then
            FlashNBeep(txtName)
            Exit Sub
        End If
        If Inlist(txtName.Text, glbVocabPathNames, glbNumVocabPathNames) > 0 Then
            frmNewSure.ShowDialog()
        End If
        glbCurrentCategory = txtName.Text
        Me.Close()
    End Sub

    Private Sub txtName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        If eventArgs.KeyChar = Chr(13) Then
            cmdOK_Click(cmdOK, New System.EventArgs())
        Else
            NameKeyPress(txtName, eventArgs)
        End If
    End Sub
End Class
