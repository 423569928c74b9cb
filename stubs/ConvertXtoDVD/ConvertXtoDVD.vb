' Stand-in for the outside DVD converter that ConvertXBatch finds, configures and watches through
' the registry (the real one is a Windows program that can't be had here). It makes no DVD: it
' reports its status as the converter does and writes a text file as its result.
Imports System.IO
Imports Microsoft.Win32

Module ConvertXtoDVD

    Sub Main(ByVal args() As String)

        Dim regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\VSO\ConvertXtoDVD")
        If args.Length > 0 AndAlso args(0) = "/install" Then
            ' What the installer leaves: the install path, the pane flags, the status and the working folder.
            Registry.LocalMachine.CreateSubKey("Software\VSO").SetValue("ConvertXToDVD", Process.GetCurrentProcess().MainModule.FileName)
            regKey.SetValue("Dkp_Preview_Visible", 1, RegistryValueKind.DWord)
            regKey.SetValue("Dkp_Log_Visible", 1, RegistryValueKind.DWord)
            regKey.SetValue("Dkp_Info_Visible", 1, RegistryValueKind.DWord)
            regKey.SetValue("Completion_Status", "idle")
            Dim folder As String = If(args.Length > 1, args(1), Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "ConvertXtoDVD"))
            Directory.CreateDirectory(folder)
            regKey.CreateSubKey("settings").SetValue("Gen_Workingfolder", folder)
            Registry.LocalMachine.Close()
            Registry.CurrentUser.Close()
            Exit Sub
        End If

        ' /file "video", /fl "list.txt" or "project.xToDVD", then /priority= /preview= /overwrite= /auto=true /close.
        Dim source As String = args(0)
        If args(0) = "/file" OrElse args(0) = "/fl" Then source = args(1)
        Dim inputs As New List(Of String)
        inputs.Add(source)
        If args(0) = "/fl" AndAlso File.Exists(source) Then inputs.AddRange(File.ReadAllLines(source))
        Dim seconds As Integer = CInt(If(Environment.GetEnvironmentVariable("CONVERTXTODVD_SECONDS"), "2"))
        SetStatus(regKey, "converting", seconds)
        SetStatus(regKey, "filecopy", seconds)

        Dim status As String = "failed"
        Dim result As String = Path.Combine(regKey.OpenSubKey("settings").GetValue("Gen_Workingfolder"), Path.GetFileName(source) & ".txt")
        If inputs.TrueForAll(AddressOf File.Exists) AndAlso Not (File.Exists(result) AndAlso Array.IndexOf(args, "/overwrite=False") >= 0) Then
            Try
                File.WriteAllLines(result, New String() {String.Join(" ", args)}.Concat(inputs))
                status = "ok"
            Catch ex As Exception
            End Try
        End If
        ' Held for 2 seconds so that ConvertXBatch's once-a-second check sees it.
        SetStatus(regKey, status, 2)

    End Sub

    Sub SetStatus(ByVal regKey As RegistryKey, ByVal status As String, ByVal seconds As Integer)
        regKey.SetValue("Completion_Status", status)
        regKey.Flush()
        Threading.Thread.Sleep(seconds * 1000)
    End Sub

End Module
