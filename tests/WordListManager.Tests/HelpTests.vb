''' <summary>
''' Reads the help file found beside the built program as ASCII and checks that it starts with ITSF
''' and names the topic Introducing Word List Manager.
''' </summary>
Public Class HelpTests

    <Test>
    Public Sub TheHelpFileBesideTheExeHoldsTheTopicThatHelpContentsOpens()
        Dim chm As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), HelpFileName)
        Dim bytes As String = System.Text.Encoding.ASCII.GetString(System.IO.File.ReadAllBytes(chm))
        Assert.That(bytes, Does.StartWith("ITSF"))
        Assert.That(bytes, Does.Contain("/Introducing Word List Manager.htm"))
    End Sub
End Class
