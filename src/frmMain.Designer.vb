<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrior = New System.Windows.Forms.Button
        Me.chkShut = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.chkOverwrite = New System.Windows.Forms.CheckBox
        Me.btnAddFileList = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnAddProject = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnAddFile = New System.Windows.Forms.Button
        Me.txtPrior = New System.Windows.Forms.NumericUpDown
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.chkPreview = New System.Windows.Forms.CheckBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrevOn = New System.Windows.Forms.Button
        Me.btnPrevOff = New System.Windows.Forms.Button
        Me.btnOverwriteOn = New System.Windows.Forms.Button
        Me.btnOverwriteOff = New System.Windows.Forms.Button
        Me.txtDvdLoc = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnKillBatch = New System.Windows.Forms.Button
        Me.btnKilJob = New System.Windows.Forms.Button
        Me.chkInfo = New System.Windows.Forms.CheckBox
        Me.chkLog = New System.Windows.Forms.CheckBox
        Me.chkMin = New System.Windows.Forms.CheckBox
        Me.btnClearLog = New System.Windows.Forms.Button
        Me.chkRemove = New System.Windows.Forms.CheckBox
        Me.chkSaveLog = New System.Windows.Forms.CheckBox
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.lblLocation = New System.Windows.Forms.Label
        Me.trayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowCxBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HideCxBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.JobControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelCurrentJobToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelEntireBatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddSingleFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddMultipleFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPreMadeProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.StartConverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tabPages = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.listLog = New System.Windows.Forms.ListView
        Me.chType = New System.Windows.Forms.ColumnHeader
        Me.chFile = New System.Windows.Forms.ColumnHeader
        Me.chPriority = New System.Windows.Forms.ColumnHeader
        Me.chPreview = New System.Windows.Forms.ColumnHeader
        Me.chOverwrite = New System.Windows.Forms.ColumnHeader
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblWorkingFolder = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lstLog = New System.Windows.Forms.ListView
        Me.chTime = New System.Windows.Forms.ColumnHeader
        Me.chInfo = New System.Windows.Forms.ColumnHeader
        Me.chLog = New System.Windows.Forms.ColumnHeader
        Me.chPrior = New System.Windows.Forms.ColumnHeader
        Me.statTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.txtPrior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.tabPages.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'btnPrior
        '
        Me.btnPrior.Location = New System.Drawing.Point(682, 64)
        Me.btnPrior.Name = "btnPrior"
        Me.btnPrior.Size = New System.Drawing.Size(34, 23)
        Me.btnPrior.TabIndex = 36
        Me.btnPrior.Text = "Pty"
        Me.ToolTip1.SetToolTip(Me.btnPrior, "Set priority of each file.")
        Me.btnPrior.UseVisualStyleBackColor = True
        '
        'chkShut
        '
        Me.chkShut.AutoSize = True
        Me.chkShut.Location = New System.Drawing.Point(8, 250)
        Me.chkShut.Name = "chkShut"
        Me.chkShut.Size = New System.Drawing.Size(168, 17)
        Me.chkShut.TabIndex = 35
        Me.chkShut.Text = "Shutdown when finished."
        Me.ToolTip1.SetToolTip(Me.chkShut, "Shutdown when finished.")
        Me.chkShut.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(682, 35)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(34, 23)
        Me.btnClear.TabIndex = 34
        Me.btnClear.Text = "Clr"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Clear entire batch.")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(682, 6)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(34, 23)
        Me.btnDelete.TabIndex = 33
        Me.btnDelete.Text = "Del"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected files from batch.")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'chkOverwrite
        '
        Me.chkOverwrite.AutoSize = True
        Me.chkOverwrite.Location = New System.Drawing.Point(6, 53)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(145, 17)
        Me.chkOverwrite.TabIndex = 32
        Me.chkOverwrite.Text = "Overwrite by Default"
        Me.ToolTip1.SetToolTip(Me.chkOverwrite, "Click to auto-overwrite any existing DVD files.")
        Me.chkOverwrite.UseVisualStyleBackColor = True
        '
        'btnAddFileList
        '
        Me.btnAddFileList.Location = New System.Drawing.Point(231, 221)
        Me.btnAddFileList.Name = "btnAddFileList"
        Me.btnAddFileList.Size = New System.Drawing.Size(217, 23)
        Me.btnAddFileList.TabIndex = 29
        Me.btnAddFileList.Text = "Multiple Files -> DVD"
        Me.ToolTip1.SetToolTip(Me.btnAddFileList, "All the files in the text list will be converted to one DVD.")
        Me.btnAddFileList.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(8, 273)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(165, 23)
        Me.btnStart.TabIndex = 27
        Me.btnStart.Text = "&Start Conversion"
        Me.ToolTip1.SetToolTip(Me.btnStart, "Click to Start the batch.")
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnAddProject
        '
        Me.btnAddProject.Location = New System.Drawing.Point(511, 221)
        Me.btnAddProject.Name = "btnAddProject"
        Me.btnAddProject.Size = New System.Drawing.Size(165, 23)
        Me.btnAddProject.TabIndex = 28
        Me.btnAddProject.Text = "Add Pre-Made Project"
        Me.ToolTip1.SetToolTip(Me.btnAddProject, "Add a pre-made project to be converted to DVD.")
        Me.btnAddProject.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(511, 250)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 23)
        Me.btnExit.TabIndex = 25
        Me.btnExit.Text = "E&xit"
        Me.ToolTip1.SetToolTip(Me.btnExit, "Exit the application.")
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnAddFile
        '
        Me.btnAddFile.Location = New System.Drawing.Point(8, 221)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(165, 23)
        Me.btnAddFile.TabIndex = 26
        Me.btnAddFile.Text = "Single File -> DVD"
        Me.ToolTip1.SetToolTip(Me.btnAddFile, "Each added file will be converted to a DVD.")
        Me.btnAddFile.UseVisualStyleBackColor = True
        '
        'txtPrior
        '
        Me.txtPrior.Location = New System.Drawing.Point(6, 20)
        Me.txtPrior.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.txtPrior.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPrior.Name = "txtPrior"
        Me.txtPrior.Size = New System.Drawing.Size(123, 21)
        Me.txtPrior.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPrior, "Choose from 1 to 7")
        Me.txtPrior.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'txtLocation
        '
        Me.txtLocation.Enabled = False
        Me.txtLocation.Location = New System.Drawing.Point(9, 28)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(544, 21)
        Me.txtLocation.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtLocation, "ConvertXtoDVD Location")
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.Location = New System.Drawing.Point(6, 20)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(169, 17)
        Me.chkPreview.TabIndex = 5
        Me.chkPreview.Text = "Force Preview by Default"
        Me.ToolTip1.SetToolTip(Me.chkPreview, "Choose what the default is for the preview window.")
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(601, 281)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(115, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save Settings"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Saves settings.")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnPrevOn
        '
        Me.btnPrevOn.Location = New System.Drawing.Point(231, 250)
        Me.btnPrevOn.Name = "btnPrevOn"
        Me.btnPrevOn.Size = New System.Drawing.Size(103, 23)
        Me.btnPrevOn.TabIndex = 37
        Me.btnPrevOn.Text = "Preview On"
        Me.ToolTip1.SetToolTip(Me.btnPrevOn, "Force Preview On")
        Me.btnPrevOn.UseVisualStyleBackColor = True
        '
        'btnPrevOff
        '
        Me.btnPrevOff.Location = New System.Drawing.Point(345, 250)
        Me.btnPrevOff.Name = "btnPrevOff"
        Me.btnPrevOff.Size = New System.Drawing.Size(103, 23)
        Me.btnPrevOff.TabIndex = 38
        Me.btnPrevOff.Text = "Preview Off"
        Me.ToolTip1.SetToolTip(Me.btnPrevOff, "Force Preview Off")
        Me.btnPrevOff.UseVisualStyleBackColor = True
        '
        'btnOverwriteOn
        '
        Me.btnOverwriteOn.Location = New System.Drawing.Point(231, 279)
        Me.btnOverwriteOn.Name = "btnOverwriteOn"
        Me.btnOverwriteOn.Size = New System.Drawing.Size(103, 23)
        Me.btnOverwriteOn.TabIndex = 39
        Me.btnOverwriteOn.Text = "Overwrite On"
        Me.ToolTip1.SetToolTip(Me.btnOverwriteOn, "Turn-on auto-overwrite for selected files.")
        Me.btnOverwriteOn.UseVisualStyleBackColor = True
        '
        'btnOverwriteOff
        '
        Me.btnOverwriteOff.Location = New System.Drawing.Point(345, 279)
        Me.btnOverwriteOff.Name = "btnOverwriteOff"
        Me.btnOverwriteOff.Size = New System.Drawing.Size(103, 23)
        Me.btnOverwriteOff.TabIndex = 40
        Me.btnOverwriteOff.Text = "Overwrite Off"
        Me.ToolTip1.SetToolTip(Me.btnOverwriteOff, "Turn-off auto-overwrite for selected files.")
        Me.btnOverwriteOff.UseVisualStyleBackColor = True
        '
        'txtDvdLoc
        '
        Me.txtDvdLoc.Location = New System.Drawing.Point(9, 68)
        Me.txtDvdLoc.Name = "txtDvdLoc"
        Me.txtDvdLoc.Size = New System.Drawing.Size(463, 21)
        Me.txtDvdLoc.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtDvdLoc, "Folder to store completed DVD's.")
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(478, 68)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 35
        Me.btnBrowse.Text = "&Browse"
        Me.ToolTip1.SetToolTip(Me.btnBrowse, "Browse for folder.")
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnKillBatch
        '
        Me.btnKillBatch.Location = New System.Drawing.Point(84, 284)
        Me.btnKillBatch.Name = "btnKillBatch"
        Me.btnKillBatch.Size = New System.Drawing.Size(75, 23)
        Me.btnKillBatch.TabIndex = 3
        Me.btnKillBatch.Text = "Kill &Batch"
        Me.ToolTip1.SetToolTip(Me.btnKillBatch, "Kills the entire batch process.")
        Me.btnKillBatch.UseVisualStyleBackColor = True
        '
        'btnKilJob
        '
        Me.btnKilJob.Location = New System.Drawing.Point(3, 284)
        Me.btnKilJob.Name = "btnKilJob"
        Me.btnKilJob.Size = New System.Drawing.Size(75, 23)
        Me.btnKilJob.TabIndex = 2
        Me.btnKilJob.Text = "Kill &Job"
        Me.ToolTip1.SetToolTip(Me.btnKilJob, "Kills the current running job.")
        Me.btnKilJob.UseVisualStyleBackColor = True
        '
        'chkInfo
        '
        Me.chkInfo.AutoSize = True
        Me.chkInfo.Location = New System.Drawing.Point(6, 76)
        Me.chkInfo.Name = "chkInfo"
        Me.chkInfo.Size = New System.Drawing.Size(160, 17)
        Me.chkInfo.TabIndex = 36
        Me.chkInfo.Text = "Show Information Pane"
        Me.ToolTip1.SetToolTip(Me.chkInfo, "Enabling this enables the video information panel in ConvertXtoDVD.")
        Me.chkInfo.UseVisualStyleBackColor = True
        '
        'chkLog
        '
        Me.chkLog.AutoSize = True
        Me.chkLog.Location = New System.Drawing.Point(6, 112)
        Me.chkLog.Name = "chkLog"
        Me.chkLog.Size = New System.Drawing.Size(81, 17)
        Me.chkLog.TabIndex = 37
        Me.chkLog.Text = "Show Log"
        Me.ToolTip1.SetToolTip(Me.chkLog, "Enabling this enables the log panel in ConvertXtoDVD.")
        Me.chkLog.UseVisualStyleBackColor = True
        '
        'chkMin
        '
        Me.chkMin.AutoSize = True
        Me.chkMin.Location = New System.Drawing.Point(9, 245)
        Me.chkMin.Name = "chkMin"
        Me.chkMin.Size = New System.Drawing.Size(207, 17)
        Me.chkMin.TabIndex = 39
        Me.chkMin.Text = "Minimize CxB while Converting."
        Me.ToolTip1.SetToolTip(Me.chkMin, "Minimize CxB while Converting.")
        Me.chkMin.UseVisualStyleBackColor = True
        '
        'btnClearLog
        '
        Me.btnClearLog.Location = New System.Drawing.Point(644, 284)
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Size = New System.Drawing.Size(75, 23)
        Me.btnClearLog.TabIndex = 1
        Me.btnClearLog.Text = "&Clear Log"
        Me.ToolTip1.SetToolTip(Me.btnClearLog, "Clears the log.")
        Me.btnClearLog.UseVisualStyleBackColor = True
        '
        'chkRemove
        '
        Me.chkRemove.AutoSize = True
        Me.chkRemove.Location = New System.Drawing.Point(378, 97)
        Me.chkRemove.Name = "chkRemove"
        Me.chkRemove.Size = New System.Drawing.Size(269, 17)
        Me.chkRemove.TabIndex = 41
        Me.chkRemove.Text = "Remove created FileLists after conversion."
        Me.ToolTip1.SetToolTip(Me.chkRemove, "After it has been processed, the FileList is removed.")
        Me.chkRemove.UseVisualStyleBackColor = True
        '
        'chkSaveLog
        '
        Me.chkSaveLog.AutoSize = True
        Me.chkSaveLog.Location = New System.Drawing.Point(378, 119)
        Me.chkSaveLog.Name = "chkSaveLog"
        Me.chkSaveLog.Size = New System.Drawing.Size(159, 17)
        Me.chkSaveLog.TabIndex = 42
        Me.chkSaveLog.Text = "Save log to file on exit."
        Me.ToolTip1.SetToolTip(Me.chkSaveLog, "Save the log to a file when you close CxB.")
        Me.chkSaveLog.UseVisualStyleBackColor = True
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(682, 139)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(31, 23)
        Me.btnMoveDown.TabIndex = 42
        Me.btnMoveDown.Text = "D"
        Me.ToolTip1.SetToolTip(Me.btnMoveDown, "Move checked item down.")
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(682, 110)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(31, 23)
        Me.btnMoveUp.TabIndex = 41
        Me.btnMoveUp.Text = "U"
        Me.ToolTip1.SetToolTip(Me.btnMoveUp, "Move checked item up." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(6, 12)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(149, 13)
        Me.lblLocation.TabIndex = 2
        Me.lblLocation.Text = "ConvertXtoDVD Location"
        '
        'trayIcon
        '
        Me.trayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.trayIcon.BalloonTipTitle = "ConvertXBatch"
        Me.trayIcon.ContextMenuStrip = Me.ContextMenuStrip1
        Me.trayIcon.Icon = CType(resources.GetObject("trayIcon.Icon"), System.Drawing.Icon)
        Me.trayIcon.Text = "ConvertXtoDVD Status: Idle"
        Me.trayIcon.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowCxBToolStripMenuItem, Me.HideCxBToolStripMenuItem, Me.ToolStripMenuItem5, Me.JobControlToolStripMenuItem, Me.ToolStripMenuItem4, Me.ExitToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(136, 104)
        '
        'ShowCxBToolStripMenuItem
        '
        Me.ShowCxBToolStripMenuItem.Name = "ShowCxBToolStripMenuItem"
        Me.ShowCxBToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ShowCxBToolStripMenuItem.Text = "&Show CxB"
        '
        'HideCxBToolStripMenuItem
        '
        Me.HideCxBToolStripMenuItem.Name = "HideCxBToolStripMenuItem"
        Me.HideCxBToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.HideCxBToolStripMenuItem.Text = "&Hide CxB"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(132, 6)
        '
        'JobControlToolStripMenuItem
        '
        Me.JobControlToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CancelCurrentJobToolStripMenuItem, Me.CancelEntireBatchToolStripMenuItem})
        Me.JobControlToolStripMenuItem.Name = "JobControlToolStripMenuItem"
        Me.JobControlToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.JobControlToolStripMenuItem.Text = "&Job Control"
        '
        'CancelCurrentJobToolStripMenuItem
        '
        Me.CancelCurrentJobToolStripMenuItem.Name = "CancelCurrentJobToolStripMenuItem"
        Me.CancelCurrentJobToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CancelCurrentJobToolStripMenuItem.Text = "&Cancel Current Job"
        '
        'CancelEntireBatchToolStripMenuItem
        '
        Me.CancelEntireBatchToolStripMenuItem.Name = "CancelEntireBatchToolStripMenuItem"
        Me.CancelEntireBatchToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CancelEntireBatchToolStripMenuItem.Text = "&Cancel Entire Batch"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(132, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(135, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(754, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddSingleFileToolStripMenuItem, Me.AddMultipleFilesToolStripMenuItem, Me.AddPreMadeProjectToolStripMenuItem, Me.ToolStripMenuItem2, Me.StartConverToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem1.Text = "&File"
        '
        'AddSingleFileToolStripMenuItem
        '
        Me.AddSingleFileToolStripMenuItem.Name = "AddSingleFileToolStripMenuItem"
        Me.AddSingleFileToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AddSingleFileToolStripMenuItem.Text = "Add &Single File(s)"
        '
        'AddMultipleFilesToolStripMenuItem
        '
        Me.AddMultipleFilesToolStripMenuItem.Name = "AddMultipleFilesToolStripMenuItem"
        Me.AddMultipleFilesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AddMultipleFilesToolStripMenuItem.Text = "Add &Multiple Files"
        '
        'AddPreMadeProjectToolStripMenuItem
        '
        Me.AddPreMadeProjectToolStripMenuItem.Name = "AddPreMadeProjectToolStripMenuItem"
        Me.AddPreMadeProjectToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AddPreMadeProjectToolStripMenuItem.Text = "Add &Pre-Made Project"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(188, 6)
        '
        'StartConverToolStripMenuItem
        '
        Me.StartConverToolStripMenuItem.Name = "StartConverToolStripMenuItem"
        Me.StartConverToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.StartConverToolStripMenuItem.Text = "&Start Conversion"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(188, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.WebToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'WebToolStripMenuItem
        '
        Me.WebToolStripMenuItem.Name = "WebToolStripMenuItem"
        Me.WebToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.WebToolStripMenuItem.Text = "&Web"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'tabPages
        '
        Me.tabPages.Controls.Add(Me.TabPage1)
        Me.tabPages.Controls.Add(Me.TabPage2)
        Me.tabPages.Controls.Add(Me.TabPage3)
        Me.tabPages.HotTrack = True
        Me.tabPages.Location = New System.Drawing.Point(12, 27)
        Me.tabPages.Multiline = True
        Me.tabPages.Name = "tabPages"
        Me.tabPages.SelectedIndex = 0
        Me.tabPages.Size = New System.Drawing.Size(730, 336)
        Me.tabPages.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnMoveDown)
        Me.TabPage1.Controls.Add(Me.btnMoveUp)
        Me.TabPage1.Controls.Add(Me.btnOverwriteOff)
        Me.TabPage1.Controls.Add(Me.btnOverwriteOn)
        Me.TabPage1.Controls.Add(Me.btnPrevOff)
        Me.TabPage1.Controls.Add(Me.btnPrevOn)
        Me.TabPage1.Controls.Add(Me.btnPrior)
        Me.TabPage1.Controls.Add(Me.chkShut)
        Me.TabPage1.Controls.Add(Me.btnClear)
        Me.TabPage1.Controls.Add(Me.btnDelete)
        Me.TabPage1.Controls.Add(Me.listLog)
        Me.TabPage1.Controls.Add(Me.btnAddFileList)
        Me.TabPage1.Controls.Add(Me.btnStart)
        Me.TabPage1.Controls.Add(Me.btnAddProject)
        Me.TabPage1.Controls.Add(Me.btnExit)
        Me.TabPage1.Controls.Add(Me.btnAddFile)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(722, 310)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Batch"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'listLog
        '
        Me.listLog.AllowDrop = True
        Me.listLog.CheckBoxes = True
        Me.listLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chType, Me.chFile, Me.chPriority, Me.chPreview, Me.chOverwrite})
        Me.listLog.FullRowSelect = True
        Me.listLog.GridLines = True
        Me.listLog.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listLog.Location = New System.Drawing.Point(8, 6)
        Me.listLog.Name = "listLog"
        Me.listLog.Size = New System.Drawing.Size(668, 209)
        Me.listLog.TabIndex = 30
        Me.listLog.UseCompatibleStateImageBehavior = False
        Me.listLog.View = System.Windows.Forms.View.Details
        '
        'chType
        '
        Me.chType.Text = "Type"
        '
        'chFile
        '
        Me.chFile.Text = "File"
        Me.chFile.Width = 409
        '
        'chPriority
        '
        Me.chPriority.Text = "Priority"
        '
        'chPreview
        '
        Me.chPreview.Text = "Preview"
        '
        'chOverwrite
        '
        Me.chOverwrite.Text = "Overwrite"
        Me.chOverwrite.Width = 73
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkSaveLog)
        Me.TabPage2.Controls.Add(Me.chkRemove)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.chkMin)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.btnBrowse)
        Me.TabPage2.Controls.Add(Me.txtDvdLoc)
        Me.TabPage2.Controls.Add(Me.lblWorkingFolder)
        Me.TabPage2.Controls.Add(Me.btnSave)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.txtLocation)
        Me.TabPage2.Controls.Add(Me.lblLocation)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(722, 310)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 286)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Don't forget to press the ""Save"" button!"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPreview)
        Me.GroupBox2.Controls.Add(Me.chkLog)
        Me.GroupBox2.Controls.Add(Me.chkOverwrite)
        Me.GroupBox2.Controls.Add(Me.chkInfo)
        Me.GroupBox2.Location = New System.Drawing.Point(172, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 135)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ConvertXtoDVD Options"
        '
        'lblWorkingFolder
        '
        Me.lblWorkingFolder.AutoSize = True
        Me.lblWorkingFolder.Location = New System.Drawing.Point(6, 52)
        Me.lblWorkingFolder.Name = "lblWorkingFolder"
        Me.lblWorkingFolder.Size = New System.Drawing.Size(150, 13)
        Me.lblWorkingFolder.TabIndex = 33
        Me.lblWorkingFolder.Text = "Completed DVD Location"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPrior)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 144)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default Job Priority"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 91)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Priority=1 (Idle)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Priority=2 (Lowest)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Priority=3 (Lower)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Priority=4 (Normal)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Priority=5 (Higher)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Priority=6 (Highest)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Priority=7 (TimeCritical) "
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblStatus)
        Me.TabPage3.Controls.Add(Me.btnKillBatch)
        Me.TabPage3.Controls.Add(Me.btnKilJob)
        Me.TabPage3.Controls.Add(Me.btnClearLog)
        Me.TabPage3.Controls.Add(Me.lstLog)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(722, 310)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Log"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(175, 289)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(169, 13)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "ConvertXtoDVD Status: Idle"
        '
        'lstLog
        '
        Me.lstLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chTime, Me.chInfo})
        Me.lstLog.FullRowSelect = True
        Me.lstLog.GridLines = True
        Me.lstLog.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstLog.Location = New System.Drawing.Point(3, 3)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(716, 275)
        Me.lstLog.TabIndex = 0
        Me.lstLog.UseCompatibleStateImageBehavior = False
        Me.lstLog.View = System.Windows.Forms.View.Details
        '
        'chTime
        '
        Me.chTime.Text = "Time"
        Me.chTime.Width = 128
        '
        'chInfo
        '
        Me.chInfo.Text = "Info"
        Me.chInfo.Width = 584
        '
        'chLog
        '
        Me.chLog.Text = "Batch Information"
        Me.chLog.Width = 413
        '
        'chPrior
        '
        Me.chPrior.Text = "Priority"
        '
        'statTimer
        '
        Me.statTimer.Interval = 1000
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 375)
        Me.Controls.Add(Me.tabPages)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ConvertXBatch - MelnoLix 2006 - 2007"
        CType(Me.txtPrior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tabPages.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents trayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSingleFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddMultipleFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddPreMadeProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartConverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowCxBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideCxBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabPages As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnPrior As System.Windows.Forms.Button
    Friend WithEvents chkShut As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents chkOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents listLog As System.Windows.Forms.ListView
    Friend WithEvents chFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPriority As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPreview As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAddFileList As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnAddProject As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAddFile As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chLog As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPrior As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents txtPrior As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrevOn As System.Windows.Forms.Button
    Friend WithEvents btnPrevOff As System.Windows.Forms.Button
    Friend WithEvents chType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chOverwrite As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOverwriteOff As System.Windows.Forms.Button
    Friend WithEvents btnOverwriteOn As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnClearLog As System.Windows.Forms.Button
    Friend WithEvents lstLog As System.Windows.Forms.ListView
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtDvdLoc As System.Windows.Forms.TextBox
    Friend WithEvents lblWorkingFolder As System.Windows.Forms.Label
    Friend WithEvents chTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chInfo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents JobControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelCurrentJobToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelEntireBatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnKillBatch As System.Windows.Forms.Button
    Friend WithEvents btnKilJob As System.Windows.Forms.Button
    Friend WithEvents chkLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkInfo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMin As System.Windows.Forms.CheckBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents statTimer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkRemove As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveLog As System.Windows.Forms.CheckBox
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button

End Class
