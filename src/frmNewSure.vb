''' <summary>
''' Asks whether a category named in frmAddCategory, which already exists, should be edited or
''' started over, then readies frmMain's editor for that choice and closes.
''' </summary>
Friend Class frmNewSure
    Inherits System.Windows.Forms.Form

    Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
        ' Loads the existing category's stored entries into the editor rather than starting blank.
        frmMain.txtEditor_GetEntries((frmAddCategory.txtName.Text))
        frmMain.txtEditor.Visible = True
        frmMain.lblVisibleHelp.Text = glbVisibleHelp(2)
        frmMain.mnuEnable_All()
        Me.Close()
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        ' Only the new-version path raises frmMain's ProgramMadeChange flag before blanking the
        ' editor.
        frmMain.ProgramMadeChange = True
        frmMain.txtEditor.Text = ""
        frmMain.txtEditor.Visible = True
        frmMain.lblVisibleHelp.Text = glbVisibleHelp(2)
        frmMain.mnuEnable_All()
        Me.Close()
    End Sub
    Private Sub frmNewSure_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Rebuilt on each activation, so the prompt names whatever is currently in frmAddCategory.
        Label1.Text = "'" & frmAddCategory.txtName.Text & "' is already a category." & Environment.NewLine & "Do you want to make a new version or edit the current one?"
    End Sub
End Class
