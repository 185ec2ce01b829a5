''' <summary>
''' OK sets frmMain.YesImSure and closes, while Cancel only closes, so whoever showed the dialog
''' reads that flag afterward.
''' </summary>
Friend Class frmAreYouSure
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        frmMain.YesImSure = True
        Me.Close()
    End Sub
End Class
