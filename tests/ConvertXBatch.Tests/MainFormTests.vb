Public Class MainFormTests

    <Fact>
    Public Sub StartShowsTheConverterAndBacksUpItsSettings()
        Using main As frmMain = StartMain()
            Assert.Equal(Converter, main.txtLocation.Text)
            Assert.True(main.btnStart.Enabled)
            Assert.True(LogHas(main, "Backed up ConvertXtoDVD Settings."))
            Assert.Equal("idle", ConverterKey("").GetValue("Completion_Status"))
        End Using
    End Sub

    <Fact>
    Public Sub MultipleFilesAreQueuedAsNumberedFileLists()
        Using main As frmMain = StartMain()
            Dim video As String = NewFile("multi.avi")
            Dim lists As New List(Of String)
            For run As Integer = 1 To 2
                WhenShown(Of frmFileList)(Sub(dialog)
                                              dialog.lstFiles.Items.AddRange(New Object() {video, video & ".2"})
                                              dialog.btnOK.PerformClick()
                                          End Sub)
                main.AddMultipleFilesToolStripMenuItem.PerformClick()
                lists.Add(main.listLog.Items(run - 1).SubItems(1).Text)
            Next
            Assert.Equal("Multi", main.listLog.Items(0).Text)
            Assert.Equal(New String() {video, video & ".2"}, File.ReadAllLines(lists(0)))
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
            Assert.Equal(WorkFolder, ConverterKey("\settings").GetValue("Gen_Workingfolder"))
        End Using
        Using main As frmMain = StartMain()
            Assert.True(main.chkLog.Checked)
            Assert.True(main.chkPreview.Checked)
            Assert.Equal(3D, main.txtPrior.Value)
            Assert.Equal(WorkFolder, main.txtDvdLoc.Text)
            main.tabPages.SelectTab(1)
            main.chkLog.Checked = False
            main.btnSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub PriorityCanBeSetTwiceAndTheSettingsKeyStaysUsable()
        Using main As frmMain = StartMain()
            main.addFile(NewFile("prior1.avi"))
            main.addFile(NewFile("prior2.avi"))
            main.listLog.Items(1).Checked = True
            Dim unticked As String = main.listLog.Items(0).SubItems(2).Text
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
            main.btnSave.PerformClick()
            Using shutDialog As New dlgSut
                shutDialog.Show()
                shutDialog.btnCancel.PerformClick()
            End Using
            Assert.Equal("True", Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch").GetValue("NoShutdown"))
            main.chkShut.Checked = True
            main.chkShut.Checked = False
        End Using
    End Sub

    <Fact>
    Public Sub BatchColoursDoneRowsGreenAndFailedRowsRed()
        Using main As frmMain = StartMain()
            main.addFile(NewFile("present.avi"))
            main.addFile(Path.Combine(WorkFolder, "missing.avi"))
            main.btnStart.PerformClick()
            Assert.True(WaitFor(Function() main.listLog.Items(1).BackColor <> Color.White))
            Assert.Equal(Color.Green, main.listLog.Items(0).BackColor)
            Assert.Equal(Color.Red, main.listLog.Items(1).BackColor)
        End Using
    End Sub

End Class
