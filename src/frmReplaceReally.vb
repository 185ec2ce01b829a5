Friend Class frmReplaceReally
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        glbConfirmReplace = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the question always shows the name currently in frmSaveAs.
    ''' </summary>
    Private Sub frmReplaceReally_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Label1.Text = "'" & frmSaveAs.txtName.Text & "' is already a category." & Environment.NewLine & "Do you want to replace it?"
    End Sub
End Class
