''' <summary>
''' Runs frmMain as the program does, on a fresh copy of the sample host folder that the registry
''' stand-in (stubs/advapi32.c, through WLM_REGISTRY) points at, and answers its dialogs.
''' </summary>
Module Host
    Public WelcomeAtStart As String
    Public ListsAtStart As Short

    Public ReadOnly Property Forms As Global.WordListManager.My.MyProject.MyForms
        Get
            Return Global.WordListManager.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Main As frmMain
        Get
            Return Forms.frmMain
        End Get
    End Property

    Public Sub WriteRegistry(ByVal ParamArray lines() As String)
        Dim file As String = Path.Combine(Path.GetTempPath(), "wlm-tests.reg")
        System.IO.File.WriteAllLines(file, lines)
        Environment.SetEnvironmentVariable("WLM_REGISTRY", file)
    End Sub

    ''' <summary>
    ''' The first call starts frmMain, whose Load reads the registry and the lists; later calls
    ''' point the program at the new folder the same way.
    ''' </summary>
    Public Function FreshHost() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "wlm-" & Guid.NewGuid().ToString("N"))
        Dim sample As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "host")
        For Each f As String In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target As String = dir & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            System.IO.File.Copy(f, target)
        Next
        WriteRegistry("[HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\App Paths\fstutor.exe]",
                      """PATH""=""" & dir & "/fstutor.exe""")
        glbFileModifiedSinceLastSave = False
        If WelcomeAtStart Is Nothing Then
            Main.Show()
            WelcomeAtStart = Main.lblVisibleHelp.Text
            ListsAtStart = glbNumVocabPathNames
        Else
            glbFingerspellerAppPath = FindFingerspeller()
            ReadInListOfCategories()
        End If
        Return dir
    End Function

    Public Function Words(ByVal dir As String, ByVal list As String) As String()
        Return System.IO.File.ReadAllLines(Path.Combine(dir, "Vocab Categories", list & ".txt"))
    End Function

    Public Function Lists(ByVal dir As String) As String()
        Return System.IO.File.ReadAllLines(Path.Combine(dir, "VocabularyLists.txt"))
    End Function

    ''' <summary>
    ''' Runs act once the dialog is next shown and has had its Activated event, as a user's click
    ''' would come; the window being active is not enough, as under Mono that event can come later.
    ''' A dialog that gets no Activated event within two seconds, as under Mono it may with no user
    ''' input, gets the activation that the user's click on it would give.
    ''' </summary>
    Public Sub Answer(ByVal dialog As Form, ByVal act As Action)
        Dim timer As New Timer With {.Interval = 100}
        Dim waited As Integer = 0
        Dim activated As Boolean = False
        Dim onActivated As EventHandler = Sub() activated = True
        AddHandler dialog.Activated, onActivated
        AddHandler timer.Tick, Sub()
                                   If Not dialog.Visible Then Return
                                   If Not activated Then
                                       waited += 1
                                       If waited < 20 Then
                                           dialog.Activate()
                                           Return
                                       End If
                                       Reactivate(dialog)
                                   End If
                                   timer.Stop()
                                   RemoveHandler dialog.Activated, onActivated
                                   act()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Raises the Activated event that the window manager gives a form when it becomes active again.
    ''' </summary>
    Public Sub Reactivate(ByVal dialog As Form)
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types keys into the box as a user would, and returns when the box has handled a key press
    ''' for each key. Mono's SendKeys hands the keys to the active window, and drops them when there
    ''' is none, so they are sent only once the box's window is active and the box has the focus.
    ''' </summary>
    Public Sub TypeInto(ByVal box As TextBox, ByVal keys As String)
        Dim until As Date = Now.AddSeconds(10)
        Dim pressed As Integer = 0
        Dim count As KeyPressEventHandler = Sub() pressed += 1
        box.FindForm().Activate()
        Do Until (box.Focused AndAlso Form.ActiveForm Is box.FindForm()) OrElse Now > until
            box.Focus()
            Application.DoEvents()
        Loop
        AddHandler box.KeyPress, count
        SendKeys.SendWait(keys)
        until = Now.AddSeconds(10)
        Do Until pressed >= keys.Length OrElse Now > until
            Application.DoEvents()
        Loop
        RemoveHandler box.KeyPress, count
    End Sub

    ''' <summary>
    ''' Closes the next message box and keeps its text in MessageShown.
    ''' </summary>
    Public MessageShown As String
    Public Sub AnswerMessageBox()
        Dim timer As New Timer With {.Interval = 100}
        MessageShown = Nothing
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           timer.Stop()
                                           MessageShown = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                           f.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub
End Module
