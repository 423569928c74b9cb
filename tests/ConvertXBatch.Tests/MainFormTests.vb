''' <summary>
''' Drives frmMain end to end through Harness. Each test starts the form against the converter that
''' Harness installs into a temporary registry, then works its controls or calls its methods and
''' checks the rows, log entries, registry values and files that result. The converter reports
''' progress by writing Completion_Status and sleeping CONVERTXTODVD_SECONDS between steps. It also
''' writes a text file named after its source that holds its command line and inputs, so tests read
''' those files to see what frmMain passed. The registry, the work folder and that variable are
''' shared by all tests in the process, so tests that change them set them back in Finally blocks or
''' before they end.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub StartShowsTheConverterAndBacksUpItsSettings()
        ' StartMain runs /install only once per process, so txtLocation should show the install
        ' path that /install stored.
        Using main As frmMain = StartMain()
            Assert.Equal(Converter, main.txtLocation.Text)
            Assert.True(main.btnStart.Enabled)
            Assert.True(LogHas(main, "Backed up ConvertXtoDVD Settings."))
            ' idle is what /install writes; during each run the converter overwrites it with
            ' converting, filecopy and then ok or failed.
            Assert.Equal("idle", ConverterKey("").GetValue("Completion_Status"))
        End Using
        ' Without the converter: its message, Start disabled, and the backup and restore still run.
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\VSO")
        ' With both keys gone, the install path value and the converter's user key no longer
        ' exist, so frmMain finds no converter.
        Registry.LocalMachine.DeleteSubKeyTree("Software\VSO")
        Try
            ' Answer is created before StartMain so its timer is already ticking when frmMain
            ' shows the Woops! box during load; it clicks OK there, and Tag counts that one box.
            Using woops As Timer = Answer("Woops!", "OK"), main As frmMain = StartMain()
                Assert.Equal(1, woops.Tag)
                Assert.False(main.btnStart.Enabled)
                Assert.True(LogHas(main, "Backed up ConvertXtoDVD Settings."))
                main.setOriginalSettings()
            End Using
        Finally
            ' The next start installs again, but this process keeps its copy of the install path's key.
            Registry.LocalMachine.CreateSubKey("Software\VSO").SetValue("ConvertXToDVD", Converter)
            ' Clearing Installed makes the next StartMain run /install again, which recreates the
            ' user key with its pane flags, idle status and settings subkey.
            Installed = False
        End Try
    End Sub

    <Fact>
    Public Sub MultipleFilesAreQueuedAsNumberedFileLists()
        Using main As frmMain = StartMain()
            Dim video As String = NewFile("multi.avi")
            Dim lists As New List(Of String)
            For run As Integer = 1 To 2
                ' WhenShown is armed before the menu click, because the click shows frmFileList
                ' modally and the timer's tick then runs inside that modal loop to fill and
                ' confirm it.
                WhenShown(Of frmFileList)(Sub(dialog)
                                              ' Only multi.avi exists; frmFileList writes the
                                              ' names without checking them, so the second name
                                              ' never needs to be created.
                                              dialog.lstFiles.Items.AddRange(New Object() {video, video & ".2"})
                                              dialog.btnOK.PerformClick()
                                          End Sub)
                main.AddMultipleFilesToolStripMenuItem.PerformClick()
                ' Each OK is expected to append one Multi row whose second column is the written
                ' list's path, so this run's row is at index run - 1.
                lists.Add(main.listLog.Items(run - 1).SubItems(1).Text)
            Next
            Assert.Equal("Multi", main.listLog.Items(0).Text)
            Assert.Equal(New String() {video, video & ".2"}, File.ReadAllLines(lists(0)))
            ' Count persists across tests and holds the latest list number: frmFileList reads it,
            ' adds 1, writes fileList.N.txt and stores N. For example, a Count of 4 beforehand
            ' gives lists 5 and 6 and leaves Count at 6.
            Dim count As Integer = Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch").GetValue("Count")
            Assert.EndsWith("fileList." & count & ".txt", lists(1))
            Assert.EndsWith("fileList." & (count - 1) & ".txt", lists(0))
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackOnTheNextStart()
        Using main As frmMain = StartMain()
            main.tabPages.SelectTab(1)
            main.txtDvdLoc.Text = WorkFolder
            main.txtPrior.Value = 3
            main.chkLog.Checked = True
            main.chkPreview.Checked = True
            main.btnSave.PerformClick()
            ' Saving writes the working folder straight into the converter's settings subkey, not
            ' only into the program's own settings.
            Assert.Equal(WorkFolder, ConverterKey("\settings").GetValue("Gen_Workingfolder"))
        End Using
        ' A second frmMain reads back what btnSave stored, so each control should show the saved
        ' value.
        Using main As frmMain = StartMain()
            Assert.True(main.chkLog.Checked)
            Assert.True(main.chkPreview.Checked)
            ' 3D makes the expected value a Decimal, the type of NumericUpDown.Value, so
            ' Assert.Equal compares like with like.
            Assert.Equal(3D, main.txtPrior.Value)
            Assert.Equal(WorkFolder, main.txtDvdLoc.Text)
            main.tabPages.SelectTab(1)
            ' Log is turned back off and saved; preview, priority 3 and the folder stay saved for
            ' later starts.
            main.chkLog.Checked = False
            main.btnSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub PriorityCanBeSetTwiceAndTheSettingsKeyStaysUsable()
        Using main As frmMain = StartMain()
            main.addFile(NewFile("prior1.avi"))
            main.addFile(NewFile("prior2.avi"))
            ' Only the second row is ticked, so btnPrior should change that row and leave the
            ' first row's value, kept in unticked, as it was.
            main.listLog.Items(1).Checked = True
            Dim unticked As String = main.listLog.Items(0).SubItems(2).Text
            ' cmbPrior indexes 1 and 4 are expected to show as priorities 2 and 5; the second pass
            ' checks that frmPrior can be opened and applied again after a first OK.
            For Each index As Integer In New Integer() {1, 4}
                WhenShown(Of frmPrior)(Sub(dialog)
                                           dialog.cmbPrior.SelectedIndex = index
                                           dialog.btnOK.PerformClick()
                                       End Sub)
                main.btnPrior.PerformClick()
                Assert.Equal((index + 1).ToString, main.listLog.Items(1).SubItems(2).Text)
            Next
            Assert.Equal(unticked, main.listLog.Items(0).SubItems(2).Text)
            main.tabPages.SelectTab(1)
            main.txtDvdLoc.Text = WorkFolder
            ' btnSave writes through the settings key after both frmPrior dialogs have closed, so
            ' a dialog that had closed that handle would make this fail.
            main.btnSave.PerformClick()
            ' dlgSut is shown modeless so that Cancel can be clicked from this thread; Cancel is
            ' expected to store NoShutdown.
            Using shutDialog As New dlgSut
                shutDialog.Show()
                shutDialog.btnCancel.PerformClick()
            End Using
            ' The value is compared as the string True, so it is stored as text rather than as a
            ' number.
            Assert.Equal("True", Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch").GetValue("NoShutdown"))
            ' Ticking and unticking Shut runs its handler while the key exists, and leaves the
            ' setting off.
            main.chkShut.Checked = True
            main.chkShut.Checked = False
        End Using
        ' Cancel closes the countdown even when the program's key has gone.
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\MelnoLix\ConvertXBatch")
        Using shutDialog As New dlgSut
            shutDialog.Show()
            shutDialog.btnCancel.PerformClick()
            Assert.False(shutDialog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BatchColoursDoneRowsGreenAndFailedRowsRed()
        Using main As frmMain = StartMain()
            main.addFile(NewFile("done.avi"))
            main.addFile(NewFile("present.avi"))
            main.addFile(NewFile("deleted.avi"))
            ' missing.avi is never written, so the converter's File.Exists check fails and it
            ' reports failed, which should turn this row red.
            main.addFile(Path.Combine(WorkFolder, "missing.avi"))
            main.btnStart.PerformClick()
            ' Rows deleted while the batch runs, and Start pressed again, leave the one batch going.
            Assert.True(WaitFor(Function() LogHas(main, "Started converting: ""present.avi""")))
            ' Rows 0 and 2 are done.avi and deleted.avi; deleting both leaves present.avi and
            ' missing.avi.
            main.listLog.Items(0).Checked = True
            main.listLog.Items(2).Checked = True
            main.tabPages.SelectTab(0)
            main.btnDelete.PerformClick()
            ' A second Start while the batch thread runs must not begin another pass, which the
            ' single Started entry for done.avi confirms.
            main.btnStart.PerformClick()
            Assert.True(BatchEnded(main))
            Assert.Equal({"present.avi", "missing.avi"}, Column(main, 1).Select(Function(file) Path.GetFileName(file)).ToArray())
            ' No result file for deleted.avi shows that its row was gone before the batch reached
            ' it.
            Assert.False(File.Exists(Path.Combine(WorkFolder, "deleted.avi.txt")))
            Assert.Single(main.lstLog.Items.Cast(Of ListViewItem).Where(Function(entry) entry.SubItems(1).Text = "Started converting: ""done.avi"""))
            ' After the deletion, row 0 is present.avi, which converted ok, and row 1 is
            ' missing.avi, which failed.
            Assert.Equal(Color.Green, main.listLog.Items(0).BackColor)
            Assert.Equal(Color.Red, main.listLog.Items(1).BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' Returns one column's text for each row, in list order: 0 type, 1 path, 2 priority, 3
    ''' preview, 4 overwrite.
    ''' </summary>
    Private Shared Function Column(ByVal main As frmMain, ByVal index As Integer) As String()
        Return main.listLog.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(index).Text).ToArray()
    End Function

    <Fact>
    Public Sub DroppedFilesAreQueuedByExtensionWithTheDefaults()
        Using main As frmMain = StartMain()
            ' Extension picks the row type: .MKV in upper case becomes File, .txt Multi, .xToDVD
            ' Project, and .doc is expected to be skipped. None of these paths has to exist.
            Dim dropped As String() = {"/v/clip.MKV", "/v/list.txt", "/v/disc.xToDVD", "/v/notes.doc"}
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, dropped), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            ' OnDragDrop is protected, so it is called through reflection on listLog with a built
            ' DragEventArgs, raising DragDrop without a real drag.
            GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.listLog, New Object() {drop})
            Assert.Equal(New String() {"File", "Multi", "Project"}, Column(main, 0))
            Assert.Equal(dropped.Take(3).ToArray(), Column(main, 1))
            ' Each dropped row takes its priority, preview and overwrite from the current
            ' defaults, compared as ToString text.
            Assert.All(Column(main, 2), Sub(priority) Assert.Equal(main.txtPrior.Value.ToString, priority))
            Assert.All(Column(main, 3), Sub(preview) Assert.Equal(main.chkPreview.Checked.ToString, preview))
            Assert.All(Column(main, 4), Sub(overwrite) Assert.Equal(main.chkOverwrite.Checked.ToString, overwrite))
        End Using
    End Sub

    <Fact>
    Public Sub ButtonsActOnTheTickedRowOnly()
        Using main As frmMain = StartMain()
            For Each name As String In {"a.avi", "b.avi", "c.avi"}
                ' Bare names are enough, because these rows are only edited, never converted.
                main.addFile(name)
            Next
            ' Row 0's preview and overwrite are kept to show later that the buttons touched only
            ' the ticked row.
            Dim unticked As String() = {Column(main, 3)(0), Column(main, 4)(0)}
            main.listLog.Items(1).Checked = True
            main.btnPrevOff.PerformClick()
            main.btnOverwriteOn.PerformClick()
            Assert.Equal({"False", "True"}, {Column(main, 3)(1), Column(main, 4)(1)})
            main.btnPrevOn.PerformClick()
            main.btnOverwriteOff.PerformClick()
            Assert.Equal({"True", "False"}, {Column(main, 3)(1), Column(main, 4)(1)})
            Assert.Equal(unticked, {Column(main, 3)(0), Column(main, 4)(0)})
            ' Up twice and down three times: the top and bottom rows stay where they are.
            main.btnMoveUp.PerformClick()
            ' b.avi goes from index 1 to 0 on the first click; the second finds it at the top and
            ' leaves it there.
            main.btnMoveUp.PerformClick()
            Assert.Equal({"b.avi", "a.avi", "c.avi"}, Column(main, 1))
            main.btnMoveDown.PerformClick()
            main.btnMoveDown.PerformClick()
            ' b.avi goes from 0 to 1 and then to 2, and the third click leaves it at the bottom.
            main.btnMoveDown.PerformClick()
            Assert.Equal({"a.avi", "c.avi", "b.avi"}, Column(main, 1))
            ' Delete removes the ticked row, b.avi, at whatever index it has moved to.
            main.btnDelete.PerformClick()
            Assert.Equal({"a.avi", "c.avi"}, Column(main, 1))
        End Using
    End Sub

    <Fact>
    Public Sub JobSettingsFollowTheRowAndTheStatusColoursIt()
        Using main As frmMain = StartMain()
            main.addFile("on.avi")
            main.addFile("off.avi")
            ' Setting column 3 directly gives the two rows opposite preview flags without using
            ' the buttons.
            main.listLog.Items(0).SubItems(3).Text = "True"
            main.listLog.Items(1).SubItems(3).Text = "False"
            ' setJobSettings(i) is expected to copy row i's preview flag into Dkp_Preview_Visible
            ' as 1 or 0.
            main.setJobSettings(0)
            Assert.Equal(1, ConverterKey("").GetValue("Dkp_Preview_Visible"))
            main.setJobSettings(1)
            Assert.Equal(0, ConverterKey("").GetValue("Dkp_Preview_Visible"))
            ' filecopy is logged as Copying for the row last passed to setJobSettings, here
            ' off.avi, and leaves its colour unchanged.
            ConverterKey("").SetValue("Completion_Status", "filecopy")
            main.checkcomplete()
            Assert.True(LogHas(main, "Conversion status of off.avi is: Copying"))
            Assert.DoesNotContain(main.listLog.Items(1).BackColor, {Color.Green, Color.Red})
            ConverterKey("").SetValue("Completion_Status", "failed")
            main.checkcomplete()
            Assert.Equal(Color.Red, main.listLog.Items(1).BackColor)
            ' Selecting row 0 again makes it the row that checkcomplete colours, so ok turns
            ' on.avi green.
            main.setJobSettings(0)
            ConverterKey("").SetValue("Completion_Status", "ok")
            main.checkcomplete()
            Assert.Equal(Color.Green, main.listLog.Items(0).BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub StatusShowsEverySecondAndFailedKillsTheConverter()
        Using main As frmMain = StartMain()
            Dim status As RegistryKey = ConverterKey("")
            status.SetValue("Completion_Status", "filecopy")
            ' Flush writes the value out to the registry store so that frmMain's polling, given up
            ' to 5 seconds, can see it.
            status.Flush()
            Assert.True(WaitFor(Function() main.lblStatus.Text = "ConvertXtoDVD Status: Copying Files...", 5))
            ' The tray icon's text mirrors lblStatus.
            Assert.Equal(main.lblStatus.Text, main.trayIcon.Text)
            ' 30 seconds per step keeps the hand-started converter in its converting stage long
            ' enough for the checks.
            Environment.SetEnvironmentVariable("CONVERTXTODVD_SECONDS", "30")
            Try
                ' Started outside any batch, this converter must survive a failed status.
                Dim byHand As Process = Process.Start(Harness.Converter, "/file """ & NewFile("byhand.avi") & """")
                Assert.True(WaitFor(Function() main.lblStatus.Text = "ConvertXtoDVD Status: Converting...", 10))
                status = ConverterKey("")
                status.SetValue("Completion_Status", "failed")
                status.Flush()
                ' With no batch running, a "failed" kills no converter; in a batch it kills them all.
                Assert.True(WaitFor(Function() main.trayIcon.Text = "ConvertXtoDVD Status: Failure!", 5))
                ' WaitFor returning False after 3 seconds shows that the converter is still
                ' running.
                Assert.False(WaitFor(Function() byHand.HasExited, 3))
                main.addFile(NewFile("killed.avi"))
                ' The batch starts a second converter for killed.avi, whose converting status is
                ' then replaced by failed.
                main.btnStart.PerformClick()
                Assert.True(WaitFor(Function() main.lblStatus.Text = "ConvertXtoDVD Status: Converting...", 10))
                status = ConverterKey("")
                status.SetValue("Completion_Status", "failed")
                status.Flush()
                ' This time every converter is expected to be killed, the hand-started one
                ' included.
                Assert.True(WaitFor(Function() byHand.HasExited, 10))
                Assert.True(BatchEnded(main))
                Assert.Equal(Color.Red, main.listLog.Items(0).BackColor)
            Finally
                ' Putting 1 second back keeps later tests fast.
                Environment.SetEnvironmentVariable("CONVERTXTODVD_SECONDS", "1")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BatchPassesEachRowTypeAndRemovesTheFileList()
        Using main As frmMain = StartMain()
            main.tabPages.SelectTab(1)
            main.txtDvdLoc.Text = WorkFolder
            ' Remove is saved on, so the batch should delete the file list once its job ends.
            main.chkRemove.Checked = True
            main.btnSave.PerformClick()
            main.tabPages.SelectTab(0)
            Dim video As String = NewFile("cmd.avi")
            Dim project As String = NewFile("cmd.xToDVD")
            main.addFile(video)
            WhenShown(Of frmFileList)(Sub(dialog)
                                          dialog.lstFiles.Items.Add(video)
                                          dialog.btnOK.PerformClick()
                                      End Sub)
            ' The dialog writes a numbered list holding cmd.avi, which becomes the second row.
            main.btnAddFileList.PerformClick()
            Dim list As String = main.listLog.Items(1).SubItems(1).Text
            main.addProject(project)
            ' Every added row copies the current defaults, so one options string fits all three
            ' jobs; Booleans print as True or False.
            Dim options As String = " /priority=" & main.txtPrior.Value & " /preview=" & main.chkPreview.Checked & " /overwrite=" & main.chkOverwrite.Checked & " /auto=true /close"
            main.btnStart.PerformClick()
            Assert.True(BatchEnded(main))
            ' The list is gone after its job, although the converter had read it.
            Assert.False(File.Exists(list))
            ' The first line of a result file is the converter's full command line: /file for a
            ' video, /fl for a list, and the bare path for a project.
            Assert.Equal("/file " & video & options, File.ReadLines(video & ".txt").First())
            ' All results go to the saved working folder under their source's file name; the video
            ' and project already sit there.
            Assert.Equal("/fl " & list & options, File.ReadLines(Path.Combine(WorkFolder, Path.GetFileName(list) & ".txt")).First())
            Assert.Equal(project & options, File.ReadLines(project & ".txt").First())
            main.tabPages.SelectTab(1)
            ' Remove is turned back off and saved for later tests.
            main.chkRemove.Checked = False
            main.btnSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub KillJobMovesOnAndKillBatchStopsTheRest()
        Using main As frmMain = StartMain()
            For Each name As String In {"k1.avi", "k2.avi", "k3.avi"}
                main.addFile(NewFile(name))
            Next
            ' 30-second steps keep each converter alive until it is killed.
            Environment.SetEnvironmentVariable("CONVERTXTODVD_SECONDS", "30")
            Try
                main.btnStart.PerformClick()
                Assert.True(WaitFor(Function() Process.GetProcessesByName("ConvertXtoDVD").Length = 1, 10))
                Dim first As Integer = Process.GetProcessesByName("ConvertXtoDVD")(0).Id
                ' killJob ends the current converter, and the batch should move on to the next
                ' row, seen as a new process id.
                main.killJob()
                Assert.True(WaitFor(Function() Process.GetProcessesByName("ConvertXtoDVD").Any(Function(converter) converter.Id <> first), 10))
                Assert.Equal(Color.Red, main.listLog.Items(0).BackColor)
                ' killBatch should stop k2's converter and the thread before k3 starts.
                main.killBatch()
                Assert.True(BatchEnded(main))
                Assert.True(WaitFor(Function() Process.GetProcessesByName("ConvertXtoDVD").Length = 0, 10))
                Assert.True(LogHas(main, "User canceled batch process."))
                Assert.False(LogHas(main, "Started converting: ""k3.avi"""))
            Finally
                Environment.SetEnvironmentVariable("CONVERTXTODVD_SECONDS", "1")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SaveLogAppendsEveryEntry()
        Using main As frmMain = StartMain()
            main.addLogEntry("An entry to save.")
            main.saveLog()
            ' saveLog appends to ConvertX.log, so earlier sessions may come first; the last
            ' Session Start line marks where this one begins.
            Dim lines As String() = File.ReadAllLines(Path.Combine(Application.StartupPath, "ConvertX.log"))
            Dim session As String() = lines.Skip(Array.FindLastIndex(lines, Function(line) line.EndsWith(" - Session Start=================="))).ToArray()
            Dim entries As String() = main.lstLog.Items.Cast(Of ListViewItem).Select(Function(entry) entry.Text & " - " & entry.SubItems(1).Text).ToArray()
            ' Each entry is written as its time column, a dash and its message, in list order.
            Assert.Equal(entries, session.Skip(1).Take(entries.Length).ToArray())
            ' Two more lines for the start and end markers: for example, 5 entries give 7 lines.
            Assert.Equal(entries.Length + 2, session.Length)
            Assert.EndsWith(" - Session End==================", session.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ExitRestoresTheConverterSettings()
        Using main As frmMain = StartMain()
            Dim preview As Object = ConverterKey("").GetValue("Dkp_Preview_Visible")
            Dim folder As Object = ConverterKey("\settings").GetValue("Gen_Workingfolder")
            main.addFile("restore.avi")
            ' The preview is set opposite to its current value, so setJobSettings visibly changes
            ' it.
            main.listLog.Items(0).SubItems(3).Text = If(preview = 1, "False", "True")
            main.setJobSettings(0)
            main.tabPages.SelectTab(1)
            ' A different folder is saved, so the restore has to bring back the one backed up at
            ' start.
            main.txtDvdLoc.Text = Path.Combine(WorkFolder, "elsewhere")
            main.btnSave.PerformClick()
            Assert.NotEqual(preview, ConverterKey("").GetValue("Dkp_Preview_Visible"))
            ' setOriginalSettings writes back the values that this frmMain backed up when it
            ' started.
            main.setOriginalSettings()
            Assert.Equal(preview, ConverterKey("").GetValue("Dkp_Preview_Visible"))
            Assert.Equal(folder, ConverterKey("\settings").GetValue("Gen_Workingfolder"))
        End Using
    End Sub

    <Fact>
    Public Sub HideAndShowKeepTheSession()
        Using main As frmMain = StartMain()
            ' Minimizing needs a window manager, which the tests' display has not.
            main.HideCxBToolStripMenuItem.PerformClick()
            ' Hide takes the form out of the taskbar, and Show puts it back.
            Assert.False(main.ShowInTaskbar)
            main.ShowCxBToolStripMenuItem.PerformClick()
            Assert.True(main.ShowInTaskbar)
            ' Showing again must not start a new session, so the started entry appears only once.
            Assert.Single(main.lstLog.Items.Cast(Of ListViewItem).Where(Function(entry) entry.SubItems(1).Text = "ConvertXBatch started."))
        End Using
    End Sub

    <Fact>
    Public Sub HelpAndWebOpenTheirPagesInTheBrowser()
        Using main As frmMain = StartMain()
            Dim opened As String = Path.Combine(WorkFolder, "opened.txt")
            Dim browser As String = NewFile("browser.sh")
            ' The script appends each argument it gets to opened.txt, so each page opened adds one
            ' line.
            File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
            Process.Start("chmod", "+x """ & browser & """").WaitForExit()
            ' Opening a page is expected to run the program named by BROWSER.
            Environment.SetEnvironmentVariable("BROWSER", browser)
            main.HelpToolStripMenuItem1.PerformClick()
            main.WebToolStripMenuItem.PerformClick()
            Assert.True(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 2, 10))
            ' The two pages may open in either order, so the lines are sorted before comparing.
            Assert.Equal({"http://www.cxbatch-home.example", "http://www.cxbatch-home.example/?catid=2&blogid=1"}, File.ReadAllLines(opened).OrderBy(Function(url) url).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndClosesOnOK()
        Using main As frmMain = StartMain()
            Dim shown As String = Nothing
            WhenShown(Of frmAbout)(Sub(dialog)
                                       ' The label is read inside the modal loop, before OK closes
                                       ' the dialog.
                                       shown = dialog.lblName.Text
                                       dialog.btnOK.PerformClick()
                                   End Sub)
            main.AboutToolStripMenuItem.PerformClick()
            ' frmAbout puts the version after the title, so the label ends with it.
            Assert.EndsWith(My.Application.Info.Version.ToString, shown)
        End Using
    End Sub

End Class
