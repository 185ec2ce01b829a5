''' <summary>
''' Lets the user pick a stored category to open: each activation refills List1, and OK or a
''' double-click loads the selection into frmMain's editor. Cancel, or OK with no categories, sets
''' frmMain.userCanceled to True; a successful load sets it False.
''' </summary>
Friend Class frmOpen
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        frmMain.userCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' List1 is hidden only when activation found no categories, so OK then acts as Cancel.
        If List1.Visible = False Then
            frmMain.userCanceled = True
            Me.Close()
        Else
            Dim itemSelected As Int16
            itemSelected = List1.SelectedIndex
            glbCurrentCategory = List1.Items(itemSelected).ToString
            ' An empty name loads nothing and leaves userCanceled unchanged, though the form still
            ' closes.
            If glbCurrentCategory <> "" Then
                frmMain.txtEditor_GetEntries(glbCurrentCategory)
                glbFileModifiedSinceLastSave = False
                frmMain.userCanceled = False
            End If
            Me.Close()
        End If
    End Sub
   
   
    Private Sub frmOpen_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ReadInListOfCategories()
        List1.Items.Clear()
        Dim j As Int16
        ' The array is read from index 1 through glbNumVocabPathNames inclusive.
        For j = 1 To glbNumVocabPathNames
            List1.Items.Add(glbVocabPathNames(j))
        Next j

        List1.Visible = True
        List1.Focus()
        cmdCancel.Visible = True
        If List1.Items.Count > 0 Then
            List1.SelectedIndex = 0    'start by selecting the first one    
        Else
            ' With no categories, the list and Cancel are both hidden, leaving OK as the only
            ' exit.
            List1.Visible = False
            Label1.Text = "No word lists.  " & Environment.NewLine & Environment.NewLine & "Use 'File > New' to start one."
            cmdCancel.Visible = False
        End If

    End Sub


    Private Sub List1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
        ' Double-clicking reuses OK's logic.
        cmdOK_Click(cmdOK, New System.EventArgs())
    End Sub

End Class
