' Queues video files, file lists and project files as rows of listLog and runs an external
' converter on each row in turn on a worker thread. Each row holds text columns for type, path,
' priority, preview and overwrite; startBatch turns them into command-line switches, waits for the
' process to end, then reads the Completion_Status value that checkcomplete and statTimer also
' poll. Settings live in two registry keys: the converter's own key, whose display values are
' backed up at Load and written back on exit, and this program's key under HKLM SOFTWARE, which
' keeps the defaults. Load turns off cross-thread checks so the worker thread can update the list,
' log and tray directly.
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Diagnostics
Public Class frmMain
    
    ''' <summary>
    ''' Worker thread running startBatch. Both Start handlers refuse to start another while it is
    ''' alive, and the kill and exit paths abort it.
    ''' </summary>
    Dim myThread As Threading.Thread
    ''' <summary>
    ''' Index of the listLog row most recently passed to setJobSettings, set again when its job
    ''' ends. checkcomplete and the remove step in startBatch use it.
    ''' </summary>
    Dim currentIndex As Integer
    ''' <summary>
    ''' Modal dialogs whose results are not returned directly: after OK, addFileList reads "Count"
    ''' and btnPrior reads "cPrior" from cxbRegKey.
    ''' </summary>
    Dim frmMulti As New frmFileList
    Dim frmPrior As New frmPrior
    ''' <summary>
    ''' Converter executable path read at Load; when it is empty the Start button and menu item are
    ''' disabled.
    ''' </summary>
    Dim xPath As String
    ''' <summary>
    ''' Mirrors chkShut and the "Shutdown" value; startBatch reads it only after the last job, so
    ''' changing it during a run still counts.
    ''' </summary>
    Dim doShutdown As Boolean
    Dim about As New frmAbout
    ''' <summary>
    ''' Shared handle that is pointed at whichever key was opened last. statTimer closes it and
    ''' reopens the converter's main key on every tick, so killJob and killBatch normally write
    ''' through that key.
    ''' </summary>
    Dim RegKey As RegistryKey
    ''' <summary>
    ''' This program's own settings key, opened writable at Load; every saved default is read and
    ''' written through it.
    ''' </summary>
    Dim cxbRegKey As RegistryKey
    ''' <summary>
    ''' Scratch row reused by the add methods, addLogEntry and saveLog; it holds no lasting meaning.
    ''' </summary>
    Dim lSingleItem As ListViewItem
    Dim dvdLoc As String
    Dim cPrior As String
    ''' <summary>
    ''' Defaults copied into each new row (priority, preview, overwrite) or read by the batch and
    ''' exit paths; Load fills them and btnSave replaces them.
    ''' </summary>
    Dim defPreview As Boolean
    Dim defOver As Boolean
    Dim defPrior As String
    Dim showInfo As Boolean
    Dim showLog As Boolean
    Dim defRemove As Boolean
    Dim defMinimize As Boolean
    Dim defSaveLog As Boolean
    ''' <summary>
    ''' Snapshot of the converter's display settings taken by getOriginalSettings, kept as text and
    ''' written back by setOriginalSettings.
    ''' </summary>
    Dim origPreview As String
    Dim origDvdLoc As String
    Dim origLog As String
    Dim origInfo As String
    Dim selectMessage As String = "You need to tick some files first!"
    ''' <summary>
    ''' Number of the latest file list, read from "Count"; it names Multi\fileList.&lt;count&gt;.txt
    ''' both in addFileList and in the remove step of startBatch.
    ''' </summary>
    Dim count As String
    ''' <summary>
    ''' Set by the tray Exit item so FormClosing does not ask a second time.
    ''' </summary>
    Dim exitConfirmed As Boolean
    ''' <summary>
    ''' Suffixes accepted by drag and drop, compared against the lower-cased path with EndsWith; for
    ''' example "D:\Movie.AVI" becomes "d:\movie.avi", ends with "avi", and is added as a File row.
    ''' </summary>
    Dim fileExt() As String = {"avi", "avs", "dvr-ms", "tivo", "ps", "ts", "ifo", "vob", "flv", "mkv", "nsv", "ogg", "ogm", "3gp", "m4a", "mpeg", "mpg", "ram", "rm", "rmvb", "asf", "wmv", "divx", "xvid"}

#Region "Functions"

    ''' <summary>
    ''' Runs first in Load so that the backup exists before setJobSettings or btnSave change
    ''' anything. It resets Completion_Status to "idle" so the status display starts neutral, and
    ''' missing values fall back to 0 or an empty string.
    ''' </summary>
    Public Sub getOriginalSettings()

        ' Created when absent, as where the tool is not installed, so that Load reaches its message.
        RegKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\VSO\ConvertXtoDVD")
        RegKey.SetValue("Completion_Status", "idle")
        origPreview = RegKey.GetValue("Dkp_Preview_Visible", 0)
        origLog = RegKey.GetValue("Dkp_Log_Visible", 0)
        origInfo = RegKey.GetValue("Dkp_Info_Visible", 0)
        ' RegKey now points at the settings subkey until statTimer reopens the main key.
        RegKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\VSO\ConvertXtoDVD\settings")
        origDvdLoc = RegKey.GetValue("Gen_Workingfolder", "")
        addLogEntry("Backed up ConvertXtoDVD Settings.")

    End Sub

    ''' <summary>
    ''' Writes the snapshot back as DWord values and the working folder as a string; this undoes
    ''' both setJobSettings and btnSave. RegKey is left on the settings subkey, which the exit paths
    ''' then close.
    ''' </summary>
    Public Sub setOriginalSettings()

        RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD", True)
        RegKey.SetValue("Dkp_Preview_Visible", origPreview, RegistryValueKind.DWord)
        RegKey.SetValue("Dkp_Log_Visible", origLog, RegistryValueKind.DWord)
        RegKey.SetValue("Dkp_Info_Visible", origInfo, RegistryValueKind.DWord)
        RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD\settings", True)
        RegKey.SetValue("Gen_Workingfolder", origDvdLoc)
        addLogEntry("Restored ConvertXtoDVD Settings.")

    End Sub

    ''' <summary>
    ''' The time column joins the parts without padding, so 9:05:07 is shown as "9:5:7". It is also
    ''' called from the worker thread through startBatch and checkcomplete.
    ''' </summary>
    Public Sub addLogEntry(ByVal message As String)

        Dim dt As DateTime = Now
        lSingleItem = lstLog.Items.Add(dt.Hour & ":" & dt.Minute & ":" & dt.Second)
        lSingleItem.SubItems.Add(message)

    End Sub

    ''' <summary>
    ''' Each selected path becomes its own File row. The dialog's filter also offers mov and mp4,
    ''' which the drag-and-drop list does not accept.
    ''' </summary>
    Public Sub addSingleFile()

        Dim file As New OpenFileDialog
        file.Multiselect = True
        file.Title = "Please select a movie file..."
        file.Filter = "All ConvertXtoDVD Supported Files|*.avi;*.avs;*.dvr-ms;*.tivo;*.ps;*.ts;*.ifo;*.vob;*.flv;*.;*.mkv;*.nsv;*.ogg;*.ogm;*.3gp;*.m4a;*.mov;*.mp4;*.mpeg;*.mpg;*.ram;*.rm;*.rmvb;*.asf;*.wmv;*.divx;*.xvid"
        file.ShowDialog(Me)
        ' FileName stays empty when the dialog is cancelled.
        If file.FileName = "" Then Exit Sub
        For Each fileName As String In file.FileNames
            addFile(fileName)
        Next

    End Sub

    ''' <summary>
    ''' Row layout relied on by startBatch and setJobSettings: Text is the job type, then SubItems 1
    ''' to 4 are path, priority, preview and overwrite. The Boolean defaults are added as their
    ''' text, "True" or "False".
    ''' </summary>
    Public Sub addFile(ByVal file As String)

        lSingleItem = listLog.Items.Add("File")
        lSingleItem.SubItems.Add(file)
        lSingleItem.SubItems.Add(defPrior)
        lSingleItem.SubItems.Add(defPreview)
        lSingleItem.SubItems.Add(defOver)
        addLogEntry("Added file " + GetFileName(file))

    End Sub

    ''' <summary>
    ''' Same layout as addFile; the type "Project" makes startBatch pass the path without a switch.
    ''' </summary>
    Public Sub addProject(ByVal file As String)

        lSingleItem = listLog.Items.Add("Project")
        lSingleItem.SubItems.Add(file)
        lSingleItem.SubItems.Add(defPrior)
        lSingleItem.SubItems.Add(defPreview)
        lSingleItem.SubItems.Add(defOver)
        addLogEntry("Added project " + GetFileName(file))

    End Sub

    ''' <summary>
    ''' Same layout as addFile; the type "Multi" makes startBatch pass the path after /fl as a list
    ''' of files.
    ''' </summary>
    Public Sub addMulti(ByVal file As String)

        lSingleItem = listLog.Items.Add("Multi")
        lSingleItem.SubItems.Add(file)
        lSingleItem.SubItems.Add(defPrior)
        lSingleItem.SubItems.Add(defPreview)
        lSingleItem.SubItems.Add(defOver)
        addLogEntry("Added FileList " + GetFileName(file))

    End Sub

    ''' <summary>
    ''' Only one project can be picked; a cancelled dialog adds nothing.
    ''' </summary>
    Public Sub addPreMade()

        Dim proj As New OpenFileDialog
        proj.Multiselect = False
        proj.Title = "Please select a pre-made project..."
        proj.Filter = "ConvertXtoDVD Projects | *.xToDVD"
        proj.ShowDialog(Me)
        If proj.FileName = "" Then Exit Sub
        addProject(proj.FileName)

    End Sub

    ''' <summary>
    ''' Appends to a log file in the startup folder, writing one "time - message" line for each row
    ''' in lstLog between session markers. DateTime.Today carries a midnight time, so only the date
    ''' part of the markers changes.
    ''' </summary>
    Public Sub saveLog()

        Dim xLogW As New StreamWriter(Application.StartupPath & "\ConvertX.log", True)
        xLogW.WriteLine("==================" & DateTime.Today & " - Session Start==================")
        For Each lSingleItem In lstLog.Items
            xLogW.WriteLine(lSingleItem.Text & " - " & lSingleItem.SubItems(1).Text)
        Next
        xLogW.WriteLine("==================" & DateTime.Today & " - Session End==================")
        xLogW.Close()

    End Sub

    ''' <summary>
    ''' Called by startBatch just before a process starts, so the values are in the key at launch.
    ''' Preview is 1 only when column 3 reads exactly "True"; any other text gives 0. The log and
    ''' info flags become 0 or 1 through Convert.ToInt16.
    ''' </summary>
    Public Sub setJobSettings(ByVal jobNum As Integer)

        currentIndex = jobNum
        RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD", True)
        If listLog.Items(jobNum).SubItems(3).Text = "True" Then
            RegKey.SetValue("Dkp_Preview_Visible", 1)
        Else
            RegKey.SetValue("Dkp_Preview_Visible", 0)
        End If
        RegKey.SetValue("Dkp_Log_Visible", Convert.ToInt16(showLog), RegistryValueKind.DWord)
        RegKey.SetValue("Dkp_Info_Visible", Convert.ToInt16(showInfo), RegistryValueKind.DWord)
        addLogEntry("Set job settings for " + GetFileName(listLog.Items(jobNum).SubItems(1).Text))

    End Sub

    ''' <summary>
    ''' Runs after each converter process exits and maps the status string onto the row at
    ''' currentIndex. Only "ok" (green with white text) and "failed" (red with white text) change
    ''' the row; progress states only log, and an unknown or missing status does nothing. Any
    ''' exception, such as an index that no longer exists, is swallowed.
    ''' </summary>
    Public Sub checkcomplete()

        Dim jobName As String
        Dim status As String
        Try
            jobName = GetFileName(listLog.Items(currentIndex).SubItems(1).Text)
            RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD", True)
            status = RegKey.GetValue("Completion_Status")
            Select Case status
                Case "converting"
                    addLogEntry("Conversion status of " & jobName & " is: Converting")
                Case "filecopy"
                    addLogEntry("Conversion status of " & jobName & " is: Copying")
                Case "burning"
                    addLogEntry("Conversion status of " & jobName & " is: Burning")
                Case "ok"
                    addLogEntry("Conversion of " & jobName & " was successfull.")
                    listLog.Items(currentIndex).BackColor = Color.Green
                    listLog.Items(currentIndex).ForeColor = Color.White
                Case "failed"
                    addLogEntry("Conversion of " & jobName & " failed.")
                    listLog.Items(currentIndex).BackColor = Color.Red
                    listLog.Items(currentIndex).ForeColor = Color.White
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Strips the folder part; "C:\v\a.avi" gives "a.avi".
    ''' </summary>
    Public Function GetFileName(ByVal File As String) As String

        Return Path.GetFileName(File)

    End Function

    ''' <summary>
    ''' Body of myThread. An empty list shows a message and aborts the thread itself. Otherwise the
    ''' rows run strictly one after another, because each process is waited for before the next row
    ''' begins.
    ''' </summary>
    Public Sub startBatch()

        Dim item As ListViewItem
        Dim proc As Process
        Dim shutDialog As dlgSut

        If listLog.Items.Count <= 0 Then

            MsgBox("No video files added to convert!", MsgBoxStyle.Exclamation, "No Files!")
            myThread.Abort()

        Else

            ' Every launch runs the next line first. Example for a File row: /file "C:\v\a.avi"
            ' /priority=4 /preview=True /overwrite=False /auto=true /close. A Multi row uses /fl
            ' instead of /file. A Project row passes only the quoted path.
            ' A copy of the rows, so that deleting, clearing or moving rows meanwhile does not end the
            ' loop. A row deleted before its turn is skipped.
            For Each item In New ArrayList(listLog.Items)
                If item.ListView Is Nothing Then Continue For
                ' Reopened on every pass because statTimer closes and replaces RegKey on the UI
                ' thread.
                RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD", True)
                ' Setting "converting" before launch keeps an "ok" or "failed" left by the
                ' previous job from being read by checkcomplete as this job's result.
                RegKey.SetValue("Completion_Status", "converting")
                setJobSettings(item.Index)
                addLogEntry("Started converting: """ + GetFileName(item.SubItems(1).Text) + """")
                trayIcon.ShowBalloonTip(5, "Conversion Started", "Started converting: """ + GetFileName(item.SubItems(1).Text) + """", ToolTipIcon.Info)
                proc = New Process
                proc.StartInfo.UseShellExecute = True
                proc.StartInfo.FileName = xPath
                If item.Text = "File" Then
                    proc.StartInfo.Arguments = "/file """ & item.SubItems(1).Text & """ /priority=" & item.SubItems(2).Text & " /preview=" & item.SubItems(3).Text & " /overwrite=" & item.SubItems(4).Text & " /auto=true /close"
                ElseIf item.Text = "Multi" Then
                    proc.StartInfo.Arguments = "/fl """ & item.SubItems(1).Text & """ /priority=" & item.SubItems(2).Text & " /preview=" & item.SubItems(3).Text & " /overwrite=" & item.SubItems(4).Text & " /auto=true /close"
                Else
                    proc.StartInfo.Arguments = " """ & item.SubItems(1).Text & """ /priority=" & item.SubItems(2).Text & " /preview=" & item.SubItems(3).Text & " /overwrite=" & item.SubItems(4).Text & " /auto=true /close"
                End If
                proc.Start()
                ' Blocks only the worker thread. When killJob ends the process, the wait returns
                ' and the loop goes on to the next row.
                proc.WaitForExit()
                ' The row may have moved while the job ran.
                currentIndex = item.Index
                checkcomplete()
            Next

            ' Runs once after the loop, not for each job: it deletes the file list named by the
            ' latest count and removes the row at currentIndex, the last one run. Failures are
            ' ignored.
            If defRemove Then
                Try
                    File.Delete(Application.StartupPath & "\Multi\fileList." & count & ".txt")
                    listLog.Items(currentIndex).Remove()
                Catch ex As Exception
                End Try
            End If

            If doShutdown Then

                trayIcon.ShowBalloonTip(5, "Finished....", "The batch process has finished. Commencing shutdown.", ToolTipIcon.Info)
                ' Shown modally on the worker thread, so the following lines run only after the
                ' dialog closes.
                shutDialog = New dlgSut
                shutDialog.ShowDialog()
                shutDialog.StartPosition = FormStartPosition.CenterScreen
                shutDialog.BringToFront()
                If WindowState = FormWindowState.Minimized Then
                    trayIcon.ShowBalloonTip(5, "Hmmm....", "Double-click me to maximize.", ToolTipIcon.Info)
                End If
                ' Aborting the current thread ends startBatch here, so IsAlive turns false and the
                ' Start buttons work again.
                myThread.Abort()

            Else

                trayIcon.ShowBalloonTip(5, "Finished....", "The batch process has finished.", ToolTipIcon.Info)
                If WindowState = FormWindowState.Minimized Then
                    trayIcon.ShowBalloonTip(5, "Hmmm....", "Double-click me to maximize.", ToolTipIcon.Info)
                End If
                myThread.Abort()
                Exit Sub

            End If

        End If

    End Sub

    ''' <summary>
    ''' On OK, the list number frmMulti stored under "Count" builds the path; for example, count "3"
    ''' gives &lt;startup&gt;\Multi\fileList.3.txt. The number is kept in count for the remove step
    ''' in startBatch.
    ''' </summary>
    Public Sub addFileList()

        Dim dRes As DialogResult = frmMulti.ShowDialog
        If dRes = Windows.Forms.DialogResult.OK Then

            count = cxbRegKey.GetValue("Count")
            addMulti(Application.StartupPath & "\Multi\fileList." & count & ".txt")

        ElseIf dRes = Windows.Forms.DialogResult.Cancel Then

            Exit Sub

        End If

    End Sub

#End Region

#Region "Form Controls"

    ''' <summary>
    ''' Application.Exit raises this event too, so btnExit and both Exit menu items end up here.
    ''' Cleanup order: save the log, drop the tray icon, end the converter, stop the worker, restore
    ''' the converter settings, then close the handle that setOriginalSettings left open.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The tray's Exit has already asked, or exits without asking while the window shows.
        Dim mExit As Integer = If(exitConfirmed, MsgBoxResult.Yes, MsgBox("Are you sure you want to exit? All jobs will be cancelled.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit?"))
        If mExit = MsgBoxResult.Yes Then

            If defSaveLog Then saveLog()
            trayIcon.Dispose()
            killDVD()
            Try
                ' myThread is Nothing when no batch has run; the Try absorbs that case as well as
                ' a thread that has already ended.
                myThread.Abort()
            Catch ex As Exception
            End Try
            setOriginalSettings()
            RegKey.Close()
            e.Cancel = False

        Else

            e.Cancel = True
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The order matters: the converter settings are backed up before anything else can change
    ''' them, and the cross-thread check is turned off before any batch thread can start.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Mono raises Load again whenever hideCXB or showCXB recreates the window; run it once, as .NET does.
        Static loaded As Boolean
        If loaded Then Exit Sub
        loaded = True
        addLogEntry("ConvertXBatch started.")
        getOriginalSettings()
        Control.CheckForIllegalCrossThreadCalls = False
        ' Ensures the SOFTWARE subkey exists, then reopens it writable as cxbRegKey; both steps
        ' need write access under HKLM.
        cxbRegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        cxbRegKey.CreateSubKey("MelnoLix\ConvertXBatch")
        cxbRegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch", True)
        statTimer.Enabled = True
        ' RegKey is briefly moved to the vendor key under HKLM to read the converter path; the
        ' first statTimer tick moves it back.
        RegKey = Registry.LocalMachine.CreateSubKey("Software\VSO")
        xPath = RegKey.GetValue("ConvertXToDVD")
        txtLocation.Text = xPath
        If xPath = "" Then

            MsgBox("You do not have ConvertXtoDVD installed. Please install it using the installer, and try again.", vbCritical, "Woops!")
            btnStart.Enabled = False
            StartConverToolStripMenuItem.Enabled = False
            trayIcon.ShowBalloonTip(5, "ConvertXtoDVD", "ConvertXtoDVD is not installed. ""Start Conversion"" is disabled. Install it and restart CxB.", ToolTipIcon.Info)

        End If
        ' Values that are missing come back as Nothing and convert to False. Booleans saved by
        ' btnSave are stored as "True" or "False" strings and convert back here.
        defOver = cxbRegKey.GetValue("Overwrite")
        chkOverwrite.Checked = defOver
        doShutdown = cxbRegKey.GetValue("Shutdown")
        chkShut.Checked = doShutdown
        defPrior = cxbRegKey.GetValue("DefaultPriority")
        ' A stored priority of 0 is replaced by 4, and that value also goes into txtPrior.
        If defPrior = 0 Then defPrior = 4
        txtPrior.Value = defPrior
        defPreview = cxbRegKey.GetValue("DefaultPreview")
        chkPreview.Checked = defPreview
        showInfo = cxbRegKey.GetValue("ShowInfo")
        chkInfo.Checked = showInfo
        showLog = cxbRegKey.GetValue("ShowLog")
        chkLog.Checked = showLog
        defMinimize = cxbRegKey.GetValue("Minimize")
        chkMin.Checked = defMinimize
        defRemove = cxbRegKey.GetValue("Remove")
        chkRemove.Checked = defRemove
        defSaveLog = cxbRegKey.GetValue("SaveLog")
        chkSaveLog.Checked = defSaveLog
        cxbRegKey.SetValue("Saved", "False")
        ' The saved folder only appears in the text box; it reaches the converter's key again only
        ' when Save is pressed.
        txtDvdLoc.Text = cxbRegKey.GetValue("DVDLoc")

    End Sub


#Region "Tray Menu Stuff"

    Private Sub trayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trayIcon.MouseDoubleClick

        showCXB()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        frmAbout.ShowDialog()

    End Sub

    ''' <summary>
    ''' Goes through FormClosing, which asks for confirmation because exitConfirmed is still False.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Same steps as btnStart_Click_1. Colours from the previous batch are reset first so that
    ''' checkcomplete's green and red apply only to this run. The third tab is then selected.
    ''' </summary>
    Private Sub StartConverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartConverToolStripMenuItem.Click

        If myThread IsNot Nothing AndAlso myThread.IsAlive Then Exit Sub
        For Each item As ListViewItem In listLog.Items
            item.BackColor = Color.White
            item.ForeColor = Color.Black
        Next
        If defMinimize Then hideCXB()
        myThread = New Threading.Thread(AddressOf startBatch)
        myThread.Start()
        tabPages.SelectTab(2)

    End Sub

    Private Sub AddPreMadeProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPreMadeProjectToolStripMenuItem.Click

        addPreMade()

    End Sub

    Private Sub AddMultipleFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddMultipleFilesToolStripMenuItem.Click

        addFileList()

    End Sub

    Private Sub AddSingleFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSingleFileToolStripMenuItem.Click

        addSingleFile()

    End Sub

    ''' <summary>
    ''' ShowInTaskbar being False is the sign that the window is hidden by hideCXB; only then does
    ''' this item ask before exiting. Both branches do the same cleanup as FormClosing and set
    ''' exitConfirmed before calling Application.Exit.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click

        If ShowInTaskbar = False Then

            Dim mExit As Integer = MsgBox("Are you sure you want to exit? All jobs will be cancelled.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit?")
            If mExit = MsgBoxResult.Yes Then

                trayIcon.Dispose()
                killDVD()
                Try
                    myThread.Abort()
                Catch ex As Exception
                End Try
                setOriginalSettings()
                RegKey.Close()
                exitConfirmed = True
                Application.Exit()

            End If

        Else

            trayIcon.Dispose()
            killDVD()
            Try
                myThread.Abort()
            Catch ex As Exception
            End Try
            setOriginalSettings()
            RegKey.Close()
            exitConfirmed = True
            Application.Exit()

        End If

    End Sub

    ''' <summary>
    ''' Reverses hideCXB; ExitToolStripMenuItem1 reads ShowInTaskbar to tell which of the two states
    ''' the window is in.
    ''' </summary>
    Public Sub showCXB()

        WindowState = FormWindowState.Normal
        Me.BringToFront()
        ShowInTaskbar = True

    End Sub

    ''' <summary>
    ''' Minimises the window and removes it from the taskbar, leaving the tray icon as the way back.
    ''' </summary>
    Public Sub hideCXB()

        WindowState = FormWindowState.Minimized
        Me.SendToBack()
        ShowInTaskbar = False

    End Sub

    Private Sub HideCxBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideCxBToolStripMenuItem.Click

        hideCXB()

    End Sub

    Private Sub ShowCxBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCxBToolStripMenuItem.Click

        showCXB()

    End Sub

#End Region

    Private Sub WebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebToolStripMenuItem.Click

        Process.Start("xdg-open", "http://www.cxbatch-home.example")

    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click

        Process.Start("xdg-open", "http://www.cxbatch-home.example/?catid=2&blogid=1")

    End Sub

#Region "Batch Tab"
    Private Sub btnAddFile_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click

        addSingleFile()

    End Sub

    Private Sub btnAddFileList_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFileList.Click

        addFileList()

    End Sub

    Private Sub btnAddProject_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProject.Click

        addPreMade()

    End Sub

    ''' <summary>
    ''' Refuses while a batch thread is alive, so only one batch can run at a time.
    ''' </summary>
    Private Sub btnStart_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        If myThread IsNot Nothing AndAlso myThread.IsAlive Then Exit Sub
        For Each item As ListViewItem In listLog.Items
            item.BackColor = Color.White
            item.ForeColor = Color.Black
        Next
        If defMinimize Then hideCXB()
        myThread = New Threading.Thread(AddressOf startBatch)
        myThread.Start()
        tabPages.SelectTab(2)

    End Sub

    Private Sub btnExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Application.Exit()

    End Sub

    Private Sub btnPrior_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrior.Click

        ' On OK, the priority that frmPrior stored under "cPrior" is written as text into column 2
        ' of every checked row; unchecked rows keep their own values.
        Dim dRes As DialogResult = frmPrior.ShowDialog
        If dRes = Windows.Forms.DialogResult.OK Then

            cPrior = cxbRegKey.GetValue("cPrior")
            For Each item As ListViewItem In listLog.CheckedItems
                item.SubItems(2).Text = cPrior
            Next

        ElseIf dRes = Windows.Forms.DialogResult.Cancel Then

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Each dropped path is sorted by suffix: known video suffixes give File rows, "txt" gives a
    ''' Multi row and "xtodvd" gives a Project row. Any other file is ignored.
    ''' </summary>
    Private Sub listLog_DragDrop1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listLog.DragDrop

        For Each File As String In e.Data.GetData(DataFormats.FileDrop)
            For Each fe In fileExt
                If File.ToLower.EndsWith(fe) Then addFile(File)
            Next
            If File.ToLower.EndsWith("txt") Then
                addMulti(File)
            ElseIf File.ToLower.EndsWith("xtodvd") Then
                addProject(File)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Saved to the registry at once, without waiting for Save.
    ''' </summary>
    Private Sub chkShut_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShut.CheckedChanged

        If chkShut.Checked = True Then
            doShutdown = True
            cxbRegKey.SetValue("Shutdown", True)
        Else
            doShutdown = False
            cxbRegKey.SetValue("Shutdown", False)
        End If

    End Sub

    Private Sub btnClear_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If listLog.Items.Count <= 0 Then

            MsgBox("Already empty!", vbInformation, "Woops!")
            Exit Sub

        End If

        Dim mExit As Integer = MsgBox("Are you sure you want to clear all?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Clear?")
        If mExit = MsgBoxResult.Yes Then

            ' Removes the queued rows only; the activity log is left untouched.
            listLog.Items.Clear()

        Else

            Exit Sub

        End If

    End Sub

    Private Sub btnDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' Only checked rows are removed; if none are checked, nothing changes.
        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, vbInformation, "Woops!")
            Exit Sub

        End If

        For Each item As ListViewItem In listLog.CheckedItems
            item.Remove()
        Next

    End Sub

    Private Sub listLog_DragEnter1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listLog.DragEnter

        ' Any drag is accepted here; listLog_DragDrop1 decides what is actually added.
        e.Effect = DragDropEffects.Copy

    End Sub

#End Region

#Region "Settings Tab"
    ''' <summary>
    ''' An empty folder only shows a message and skips the folder step; all the other settings below
    ''' are still saved. The folder written to the converter's key is replaced by the backed-up
    ''' value on exit, while DVDLoc keeps it in this program's key.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If txtDvdLoc.Text.Length <= 0 Then

            MsgBox("Please set a location to place completed DVD's.", MsgBoxStyle.Exclamation, "Woops!")
            txtDvdLoc.Focus()

        Else

            dvdLoc = txtDvdLoc.Text
            cxbRegKey.SetValue("DVDLoc", dvdLoc)
            RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD\settings", True)
            RegKey.SetValue("Gen_Workingfolder", dvdLoc)

        End If

        ' A priority of 6 or more only triggers a warning; it is still saved.
        If txtPrior.Value >= 6 Then

            MsgBox("Setting a priority value that high will cause your system to become unresponsive.", MsgBoxStyle.Exclamation, "Are you sure?")

        End If
        ' SetValue stores non-integer values such as this Decimal and the Booleans below as
        ' strings, which Load converts back.
        cxbRegKey.SetValue("DefaultPriority", txtPrior.Value)
        defPrior = txtPrior.Value
        defPreview = chkPreview.Checked
        cxbRegKey.SetValue("DefaultPreview", chkPreview.Checked)
        cxbRegKey.SetValue("Overwrite", chkOverwrite.Checked)
        defOver = chkOverwrite.Checked
        cxbRegKey.SetValue("ShowInfo", chkInfo.Checked)
        showInfo = chkInfo.Checked
        cxbRegKey.SetValue("ShowLog", chkLog.Checked)
        showLog = chkLog.Checked
        cxbRegKey.SetValue("Minimize", chkMin.Checked)
        defMinimize = chkMin.Checked
        cxbRegKey.SetValue("Remove", chkRemove.Checked)
        defRemove = chkRemove.Checked
        cxbRegKey.SetValue("SaveLog", chkSaveLog.Checked)
        defSaveLog = chkSaveLog.Checked
        trayIcon.ShowBalloonTip(5, "Success!", "Settings saved successfully.", ToolTipIcon.Info)
        addLogEntry("Modified ConvertXBatch settings.")
       
    End Sub

    ''' <summary>
    ''' Updates the text box and dvdLoc only; nothing is stored until Save.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim folder As New FolderBrowserDialog
        If folder.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        txtDvdLoc.Text = folder.SelectedPath
        dvdLoc = txtDvdLoc.Text

    End Sub
#End Region

    ''' <summary>
    ''' These exact strings are what setJobSettings compares against and what startBatch passes as
    ''' /preview=. The overwrite buttons below work the same way on column 4 and /overwrite=.
    ''' </summary>
    Private Sub btnPrevOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevOn.Click

        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, vbInformation, "Woops!")
            Exit Sub

        End If

        For Each item As ListViewItem In listLog.CheckedItems
            item.SubItems(3).Text = "True"
        Next

    End Sub

    Private Sub btnPrevOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevOff.Click

        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, vbInformation, "Woops!")
            Exit Sub

        End If

        For Each item As ListViewItem In listLog.CheckedItems
            item.SubItems(3).Text = "False"
        Next

    End Sub

    Private Sub btnOverwriteOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverwriteOn.Click

        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, vbInformation, "Woops!")
            Exit Sub

        End If

        For Each item As ListViewItem In listLog.CheckedItems
            item.SubItems(4).Text = "True"
        Next

    End Sub

    Private Sub btnOverwriteOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverwriteOff.Click

        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, vbInformation, "Woops!")
            Exit Sub

        End If

        For Each item As ListViewItem In listLog.CheckedItems
            item.SubItems(4).Text = "False"
        Next

    End Sub

#Region "Context Menu stuff"

    ''' <summary>
    ''' Same as btnKilJob, but the window is then shown and brought forward, because this menu is
    ''' also used while the window is hidden.
    ''' </summary>
    Private Sub CancelCurrentJobToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelCurrentJobToolStripMenuItem.Click

        Dim mBox As Integer = MsgBox("Are you sure?", vbQuestion + vbYesNo, "Kill?")
        If mBox = vbYes Then
            killJob()
            Me.Show()
            Me.BringToFront()
        End If

    End Sub

    Private Sub CancelEntireBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelEntireBatchToolStripMenuItem.Click

        Dim mBox As Integer = MsgBox("Are you sure?", vbQuestion + vbYesNo, "Kill?")
        If mBox = vbYes Then
            killBatch()
            Me.Show()
            Me.BringToFront()
        End If

    End Sub

#End Region

#Region "Kill Buttons"

    Private Sub btnKilJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKilJob.Click

        Dim mBox As Integer = MsgBox("Are you sure?", vbQuestion + vbYesNo, "Kill?")
        If mBox = vbYes Then
            killJob()
        End If

    End Sub

    Private Sub btnKillBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKillBatch.Click

        Dim mBox As Integer = MsgBox("Are you sure?", vbQuestion + vbYesNo, "Kill?")
        If mBox = vbYes Then
            killBatch()
        End If

    End Sub

    ''' <summary>
    ''' Writes "failed" before ending the process, so checkcomplete colours the current row red when
    ''' WaitForExit returns. The batch then carries on with the next row.
    ''' </summary>
    Public Sub killJob()

        RegKey.SetValue("Completion_Status", "failed")
        killDVD()
        If WindowState = FormWindowState.Minimized Then showCXB()

    End Sub

    ''' <summary>
    ''' The worker is aborted before the converter is ended, so the loop cannot launch the next row
    ''' when WaitForExit returns. No row is coloured, because checkcomplete does not run.
    ''' </summary>
    Public Sub killBatch()

        RegKey.SetValue("Completion_Status", "failed")
        If myThread IsNot Nothing Then myThread.Abort()
        killDVD()
        addLogEntry("User canceled batch process.")
        If WindowState = FormWindowState.Minimized Then showCXB()

    End Sub

    ''' <summary>
    ''' Ends every process whose name matches the converter's, compared in upper case, including one
    ''' started by hand. An exception ends the scan quietly.
    ''' </summary>
    Public Sub killDVD()

        Dim iProcess As Integer
        Try
            Dim colProcessList() As Process = System.Diagnostics.Process.GetProcesses
            For iProcess = 0 To colProcessList.Length - 1
                Debug.WriteLine(colProcessList(iProcess).ProcessName)
                If UCase$(colProcessList(iProcess).ProcessName) = UCase$("convertxtodvd") Then
                    colProcessList(iProcess).Kill()
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Runs on the UI thread and only maps the status string to the label and tray text; an unknown
    ''' or missing status leaves both unchanged.
    ''' </summary>
    Private Sub statTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles statTimer.Tick

        ' Under Mono an open handle keeps this program's old copy of the key, so the converter's writes are not seen.
        RegKey.Close()
        RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\VSO\ConvertXtoDVD", True)
        Dim status As String = RegKey.GetValue("Completion_Status")
        Select Case status
            Case "idle"
                lblStatus.Text = "ConvertXtoDVD Status: Idle"
                trayIcon.Text = "ConvertXtoDVD Status: Idle"
            Case "converting"
                lblStatus.Text = "ConvertXtoDVD Status: Converting..."
                trayIcon.Text = "ConvertXtoDVD Status: Converting..."
            Case "filecopy"
                lblStatus.Text = "ConvertXtoDVD Status: Copying Files..."
                trayIcon.Text = "ConvertXtoDVD Status: Copying Files..."
            Case "burning"
                lblStatus.Text = "ConvertXtoDVD Status: Burning..."
                trayIcon.Text = "ConvertXtoDVD Status: Burning..."
            Case "ok"
                lblStatus.Text = "ConvertXtoDVD Status: Success!"
                trayIcon.Text = "ConvertXtoDVD Status: Success!"
            Case "failed"
                lblStatus.Text = "ConvertXtoDVD Status: Failure!"
                trayIcon.Text = "ConvertXtoDVD Status: Failure!"
                ' Only while a batch runs: a "failed" left from an earlier batch spares a converter
                ' started by hand.
                If myThread IsNot Nothing AndAlso myThread.IsAlive Then killDVD()
        End Select
        
    End Sub


    ''' <summary>
    ''' Clears only the on-screen log; saveLog on exit writes whatever remains.
    ''' </summary>
    Private Sub btnClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLog.Click

        Dim mBox As Integer = MsgBox("Are you sure?", vbQuestion + vbYesNo, "Clear?")
        If mBox = vbYes Then
            lstLog.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' A fromIndex of -1 means the first checked row. Example: with rows 0 to 3 and row 2 checked,
    ''' Up passes toIndex 1, so the row is removed at 2 and inserted at 1, then checked again so
    ''' that repeated clicks keep moving the same row. A target outside 0 to Count-1, as when moving
    ''' the top row up or the bottom row down, does nothing.
    ''' </summary>
    Public Sub MoveListboxItem(ByVal ctl As ListView, ByVal fromIndex As Integer, ByVal toIndex As Integer)
        If fromIndex = toIndex Then Exit Sub
        If fromIndex < 0 Then fromIndex = ctl.CheckedItems.Item(0).Index
        If toIndex < 0 Or toIndex > ctl.Items.Count - 1 Then Exit Sub
        With ctl
            Dim c As Object = .Items.Item(fromIndex)
            .Items.RemoveAt(fromIndex)
            .Items.Insert(toIndex, c)
            .Items.Item(toIndex).Checked = True
        End With
    End Sub
    ''' <summary>
    ''' Requires exactly one checked row, because MoveListboxItem moves a single row;
    ''' btnMoveDown_Click uses the same rule.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click

        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, MsgBoxStyle.Exclamation, "Woops!")

        ElseIf listLog.CheckedItems.Count > 1 Then

            MsgBox("Sorry, one file at a time!", MsgBoxStyle.Exclamation, "Woops!")

        Else

            MoveListboxItem(listLog, -1, listLog.CheckedItems(0).Index - 1)

        End If

    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click

        If listLog.CheckedItems.Count <= 0 Then

            MsgBox(selectMessage, MsgBoxStyle.Exclamation, "Woops!")

        ElseIf listLog.CheckedItems.Count > 1 Then

            MsgBox("Sorry, one file at a time!", MsgBoxStyle.Exclamation, "Woops!")

        Else

            MoveListboxItem(listLog, -1, listLog.CheckedItems(0).Index + 1)

        End If

    End Sub

#End Region

End Class
