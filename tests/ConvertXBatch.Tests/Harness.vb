''' <summary>
''' Starts frmMain as the program does, with the converter stand-in installed in the test's own
''' registry (HOME and MONO_REGISTRY_PATH point at temporary folders), and drives its dialogs.
''' </summary>
Module Harness

    Public ReadOnly Converter As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/ConvertXtoDVD/bin/Debug/net48/ConvertXtoDVD"))
    Public ReadOnly WorkFolder As String = Path.Combine(Path.GetTempPath(), "cxb-dvd-" & Process.GetCurrentProcess().Id)
    Public Installed As Boolean

    Function StartMain() As frmMain
        If Not Installed Then
            Environment.SetEnvironmentVariable("CONVERTXTODVD_SECONDS", "1")
            Process.Start(Converter, "/install """ & WorkFolder & """").WaitForExit()
            Installed = True
        End If
        Dim main As New frmMain
        ' Mono's NotifyIcon does not join the form's components, so it goes with the form here, as the program's exit disposes it.
        AddHandler main.Disposed, Sub() main.trayIcon.Dispose()
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Function NewFile(ByVal name As String) As String
        Dim file As String = Path.Combine(WorkFolder, name)
        IO.File.WriteAllText(file, name)
        Return file
    End Function

    Function ConverterKey(ByVal name As String) As RegistryKey
        Return Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD" & name, True)
    End Function

    ''' <summary>Pumps messages, as the program's loop would, until done() or the seconds run out.</summary>
    Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
        Dim until As DateTime = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Return done()
    End Function

    ''' <summary>Pumps messages until the batch thread of main has ended; the Dispose that follows must not race its last tray tip.</summary>
    Function BatchEnded(ByVal main As frmMain) As Boolean
        Dim batch As Threading.Thread = GetType(frmMain).GetField("myThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)
        Return WaitFor(Function() Not batch.IsAlive, 40)
    End Function

    ''' <summary>Runs act on the first shown form of type T, from inside the modal loop that shows it.</summary>
    Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each shown As Form In Application.OpenForms
                                       If TypeOf shown Is T AndAlso shown.Visible Then
                                           timer.Dispose()
                                           act(DirectCast(shown, T))
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Presses button on every message box titled title until disposed; Tag counts the boxes.</summary>
    Function Answer(ByVal title As String, ByVal button As String) As Timer
        Dim timer As New Timer With {.Interval = 100, .Tag = 0}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box.Text = title AndAlso box.Visible Then
                                           timer.Tag += 1
                                           box.Controls.OfType(Of Button).First(Function(choice) choice.Text = button).PerformClick()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    Function LogHas(ByVal main As frmMain, ByVal text As String) As Boolean
        ' The batch thread adds entries meanwhile: read by index, and skip one whose message is not in yet.
        For index As Integer = 0 To main.lstLog.Items.Count - 1
            Dim entry As ListViewItem = main.lstLog.Items(index)
            If entry.SubItems.Count > 1 AndAlso entry.SubItems(1).Text = text Then Return True
        Next
        Return False
    End Function

End Module
