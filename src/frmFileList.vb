Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Writes the chosen videos to Multi\fileList.N.txt under the startup folder and stores N as Count,
''' which frmMain.addFileList reads after OK.
''' </summary>
Public Class frmFileList
    Dim cxbRegKey As RegistryKey

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim file As New OpenFileDialog
        file.Multiselect = True
        file.Title = "Please select a movie file..."
        file.Filter = "All ConvertXtoDVD Supported Files|*.avi;*.avs;*.dvr-ms;*.tivo;*.ps;*.ts;*.ifo;*.vob;*.flv;*.;*.mkv;*.nsv;*.ogg;*.ogm;*.3gp;*.m4a;*.mov;*.mp4;*.mpeg;*.mpg;*.ram;*.rm;*.rmvb;*.asf;*.wmv;*.divx;*.xvid"
        file.ShowDialog(Me)
        lstFiles.Items.AddRange(file.FileNames)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If lstFiles.Items.Count <= 0 Then

            MsgBox("You need to add some files first!", vbInformation, "Woops!")
            Exit Sub

        End If

        ' A missing Count reads as 0, so the first list is fileList.1.txt.
        Dim count As Integer = cxbRegKey.GetValue("Count", 0) + 1
        Directory.CreateDirectory(Application.StartupPath & "\Multi")
        Dim xListW As New StreamWriter(Application.StartupPath & "\Multi\fileList." & count & ".txt")
        For Each fileName As String In lstFiles.Items
            xListW.WriteLine(fileName)
        Next
        xListW.Close()
        cxbRegKey.SetValue("Count", count)
        ' Flush, not Close: under Mono closing this handle would also drop frmMain's handle to the key.
        cxbRegKey.Flush()
        lstFiles.Items.Clear()
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmFileList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cxbRegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch", True)
    End Sub
End Class
