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
    ''' Runs on every activation, so each showing starts with an empty box.
    ''' </summary>
    Private Sub frmRename_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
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
