Friend Class frmRename
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UserSuppliedNewName stays False, so frmDuplicate keeps its question open.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' frmDuplicate checks the name's length and whether it is already a category.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        UserSuppliedNewName = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs when the form is shown, so each showing starts with an empty box, and a name being typed
    ''' survives the form being activated again. The box keeps the name when the form is hidden, as
    ''' frmDuplicate reads it after the dialog has closed.
    ''' </summary>
    Private Sub frmRename_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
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
