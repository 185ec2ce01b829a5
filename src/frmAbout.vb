''' <summary>
''' Shows the program's title and version; OK closes the form.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.Title & Environment.NewLine & Environment.NewLine & "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
