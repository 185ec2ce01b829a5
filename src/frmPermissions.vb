Imports System.Runtime.InteropServices
Partial Friend Class frmPermissions


    ''' <summary>
    ''' End stops the program at once, without closing the forms normally.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        End ' ends the program
    End Sub

    Private Sub btnElevate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnElevate.Click


        Dim startInfo As New System.Diagnostics.ProcessStartInfo()
        startInfo.UseShellExecute = True
        startInfo.WorkingDirectory = System.Environment.CurrentDirectory
        startInfo.FileName = System.Windows.Forms.Application.ExecutablePath
        ' The runas verb asks Windows for elevation, and it only takes effect with UseShellExecute
        ' set to True.
        startInfo.Verb = "runas"
        startInfo.Arguments = "-elevated"

        Try
            System.Diagnostics.Process.Start(startInfo)
            ' The unelevated copy exits only after the elevated one has started. End, as Quit uses,
            ' because under Mono Application.Exit here leaves the process running without a window.
            End
        Catch
            ' The user refused to allow privileges elevation.
            Label1.Text = "Sorry, you have to run this in administrator mode to make changes to the vocabulary lists."
            ' Hiding the button leaves Quit as the only choice.
            btnElevate.Visible = False
        End Try

    End Sub

    Private Sub frmPermissions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Welcome to Word List Manager." & Environment.NewLine
    End Sub
    ''' <summary>
    ''' Button message that draws the administrator shield icon on a button.
    ''' </summary>
    Const BCM_SETSHIELD As UInteger = &H160C

    Private Sub frmPermissions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' remind them why we are doing this, once, and not again each time the form is activated.
        Label1.Text &= Environment.NewLine & "You need to be in administrator mode to continue."
        ' The shield is only drawn on buttons that use system style, so this must come before the
        ' message.
        btnElevate.FlatStyle = FlatStyle.System
        ' An lParam of 1 shows the shield; 0 would remove it.
        SendMessage(btnElevate.Handle, BCM_SETSHIELD, 0, New IntPtr(1))
    End Sub

    <DllImport("user32", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendMessage( _
          ByVal hWnd As IntPtr, _
          ByVal Msg As UInteger, _
          ByVal wParam As Integer, _
          ByVal lParam As IntPtr) _
          As Integer
    End Function 'SendMessage
End Class
