<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen2ndWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen2ndDisplay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose2ndDisplay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMessenger = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPresets = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRules = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertRulesHereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPresetMatchTimes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMatchTime5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMatchTime4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMatchTime3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMatchTime2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMatchTime1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMatchTimeOther = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPresetOsaekomiTimes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOsaekomi_10_20 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOsaekomiTime20 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOsaekomiTime15 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOsaekomiTime10 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOsaekomiTimeOther = New System.Windows.Forms.ToolStripMenuItem
        Me.RestrictionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoChokesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoArmLocksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoLegLocksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpContents = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTestNetwork2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblNetwork = New System.Windows.Forms.Label
        Me.mnuCtxNetwork = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNetworkGetCurrentMatch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNetworkTest = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNetworkConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNetworkDisconnect = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnNextMatch = New System.Windows.Forms.Button
        Me.cboRightPlayerStatus = New System.Windows.Forms.ComboBox
        Me.cboLeftPlayerStatus = New System.Windows.Forms.ComboBox
        Me.ctxOsaekomiTimer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuClearOsaekomiTimer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetOsaekomiTimer = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrNetwork = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundNetworkConnector = New System.ComponentModel.BackgroundWorker
        Me.ctxMainTimer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSetMainTime = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainTimeReset = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTestNetwork = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportPreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportPreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.mnuCtxNetwork.SuspendLayout()
        Me.ctxOsaekomiTimer.SuspendLayout()
        Me.ctxMainTimer.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuPresets, Me.RestrictionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen2ndWindow, Me.mnuMessenger, Me.ToolStripMenuItem1, Me.mnuPreferences, Me.ImportPreferencesToolStripMenuItem, Me.ExportPreferencesToolStripMenuItem, Me.ToolStripMenuItem2, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'mnuOpen2ndWindow
        '
        Me.mnuOpen2ndWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen2ndDisplay, Me.mnuClose2ndDisplay})
        resources.ApplyResources(Me.mnuOpen2ndWindow, "mnuOpen2ndWindow")
        Me.mnuOpen2ndWindow.Name = "mnuOpen2ndWindow"
        '
        'mnuOpen2ndDisplay
        '
        Me.mnuOpen2ndDisplay.Name = "mnuOpen2ndDisplay"
        resources.ApplyResources(Me.mnuOpen2ndDisplay, "mnuOpen2ndDisplay")
        '
        'mnuClose2ndDisplay
        '
        Me.mnuClose2ndDisplay.Name = "mnuClose2ndDisplay"
        resources.ApplyResources(Me.mnuClose2ndDisplay, "mnuClose2ndDisplay")
        '
        'mnuPreferences
        '
        resources.ApplyResources(Me.mnuPreferences, "mnuPreferences")
        Me.mnuPreferences.Name = "mnuPreferences"
        '
        'mnuMessenger
        '
        Me.mnuMessenger.Name = "mnuMessenger"
        resources.ApplyResources(Me.mnuMessenger, "mnuMessenger")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'mnuExit
        '
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        Me.mnuExit.Name = "mnuExit"
        '
        'mnuPresets
        '
        Me.mnuPresets.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRules, Me.mnuPresetMatchTimes, Me.mnuPresetOsaekomiTimes})
        Me.mnuPresets.Name = "mnuPresets"
        resources.ApplyResources(Me.mnuPresets, "mnuPresets")
        '
        'mnuRules
        '
        Me.mnuRules.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertRulesHereToolStripMenuItem})
        Me.mnuRules.Name = "mnuRules"
        resources.ApplyResources(Me.mnuRules, "mnuRules")
        '
        'InsertRulesHereToolStripMenuItem
        '
        Me.InsertRulesHereToolStripMenuItem.Name = "InsertRulesHereToolStripMenuItem"
        resources.ApplyResources(Me.InsertRulesHereToolStripMenuItem, "InsertRulesHereToolStripMenuItem")
        '
        'mnuPresetMatchTimes
        '
        Me.mnuPresetMatchTimes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMatchTime5, Me.mnuMatchTime4, Me.mnuMatchTime3, Me.mnuMatchTime2, Me.mnuMatchTime1, Me.mnuMatchTimeOther})
        Me.mnuPresetMatchTimes.Name = "mnuPresetMatchTimes"
        resources.ApplyResources(Me.mnuPresetMatchTimes, "mnuPresetMatchTimes")
        '
        'mnuMatchTime5
        '
        Me.mnuMatchTime5.Name = "mnuMatchTime5"
        resources.ApplyResources(Me.mnuMatchTime5, "mnuMatchTime5")
        Me.mnuMatchTime5.Tag = "5:00"
        '
        'mnuMatchTime4
        '
        Me.mnuMatchTime4.Name = "mnuMatchTime4"
        resources.ApplyResources(Me.mnuMatchTime4, "mnuMatchTime4")
        Me.mnuMatchTime4.Tag = "4:00"
        '
        'mnuMatchTime3
        '
        Me.mnuMatchTime3.Name = "mnuMatchTime3"
        resources.ApplyResources(Me.mnuMatchTime3, "mnuMatchTime3")
        Me.mnuMatchTime3.Tag = "3:00"
        '
        'mnuMatchTime2
        '
        Me.mnuMatchTime2.Name = "mnuMatchTime2"
        resources.ApplyResources(Me.mnuMatchTime2, "mnuMatchTime2")
        Me.mnuMatchTime2.Tag = "2:00"
        '
        'mnuMatchTime1
        '
        Me.mnuMatchTime1.Name = "mnuMatchTime1"
        resources.ApplyResources(Me.mnuMatchTime1, "mnuMatchTime1")
        Me.mnuMatchTime1.Tag = "1:30"
        '
        'mnuMatchTimeOther
        '
        Me.mnuMatchTimeOther.Name = "mnuMatchTimeOther"
        resources.ApplyResources(Me.mnuMatchTimeOther, "mnuMatchTimeOther")
        '
        'mnuPresetOsaekomiTimes
        '
        Me.mnuPresetOsaekomiTimes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOsaekomi_10_20, Me.mnuOsaekomiTime20, Me.mnuOsaekomiTime15, Me.mnuOsaekomiTime10, Me.mnuOsaekomiTimeOther})
        Me.mnuPresetOsaekomiTimes.Name = "mnuPresetOsaekomiTimes"
        resources.ApplyResources(Me.mnuPresetOsaekomiTimes, "mnuPresetOsaekomiTimes")
        '
        'mnuOsaekomi_10_20
        '
        Me.mnuOsaekomi_10_20.Name = "mnuOsaekomi_10_20"
        resources.ApplyResources(Me.mnuOsaekomi_10_20, "mnuOsaekomi_10_20")
        Me.mnuOsaekomi_10_20.Tag = "10/10/20"
        '
        'mnuOsaekomiTime20
        '
        Me.mnuOsaekomiTime20.Name = "mnuOsaekomiTime20"
        resources.ApplyResources(Me.mnuOsaekomiTime20, "mnuOsaekomiTime20")
        Me.mnuOsaekomiTime20.Tag = "20/25/30"
        '
        'mnuOsaekomiTime15
        '
        Me.mnuOsaekomiTime15.Name = "mnuOsaekomiTime15"
        resources.ApplyResources(Me.mnuOsaekomiTime15, "mnuOsaekomiTime15")
        Me.mnuOsaekomiTime15.Tag = "15/20/25"
        '
        'mnuOsaekomiTime10
        '
        Me.mnuOsaekomiTime10.Name = "mnuOsaekomiTime10"
        resources.ApplyResources(Me.mnuOsaekomiTime10, "mnuOsaekomiTime10")
        Me.mnuOsaekomiTime10.Tag = "10/15/20"
        '
        'mnuOsaekomiTimeOther
        '
        Me.mnuOsaekomiTimeOther.Name = "mnuOsaekomiTimeOther"
        resources.ApplyResources(Me.mnuOsaekomiTimeOther, "mnuOsaekomiTimeOther")
        '
        'RestrictionsToolStripMenuItem
        '
        Me.RestrictionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoChokesToolStripMenuItem, Me.NoArmLocksToolStripMenuItem, Me.NoLegLocksToolStripMenuItem})
        Me.RestrictionsToolStripMenuItem.Name = "RestrictionsToolStripMenuItem"
        resources.ApplyResources(Me.RestrictionsToolStripMenuItem, "RestrictionsToolStripMenuItem")
        '
        'NoChokesToolStripMenuItem
        '
        Me.NoChokesToolStripMenuItem.CheckOnClick = True
        Me.NoChokesToolStripMenuItem.Name = "NoChokesToolStripMenuItem"
        resources.ApplyResources(Me.NoChokesToolStripMenuItem, "NoChokesToolStripMenuItem")
        '
        'NoArmLocksToolStripMenuItem
        '
        Me.NoArmLocksToolStripMenuItem.CheckOnClick = True
        Me.NoArmLocksToolStripMenuItem.Name = "NoArmLocksToolStripMenuItem"
        resources.ApplyResources(Me.NoArmLocksToolStripMenuItem, "NoArmLocksToolStripMenuItem")
        '
        'NoLegLocksToolStripMenuItem
        '
        Me.NoLegLocksToolStripMenuItem.CheckOnClick = True
        Me.NoLegLocksToolStripMenuItem.Name = "NoLegLocksToolStripMenuItem"
        resources.ApplyResources(Me.NoLegLocksToolStripMenuItem, "NoLegLocksToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContents, Me.mnuAbout, Me.mnuTestNetwork2})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'mnuHelpContents
        '
        resources.ApplyResources(Me.mnuHelpContents, "mnuHelpContents")
        Me.mnuHelpContents.Name = "mnuHelpContents"
        '
        'mnuAbout
        '
        resources.ApplyResources(Me.mnuAbout, "mnuAbout")
        Me.mnuAbout.Name = "mnuAbout"
        '
        'mnuTestNetwork2
        '
        Me.mnuTestNetwork2.Name = "mnuTestNetwork2"
        resources.ApplyResources(Me.mnuTestNetwork2, "mnuTestNetwork2")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblNetwork)
        Me.Panel1.Controls.Add(Me.btnNextMatch)
        Me.Panel1.Controls.Add(Me.cboRightPlayerStatus)
        Me.Panel1.Controls.Add(Me.cboLeftPlayerStatus)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'lblNetwork
        '
        Me.lblNetwork.ContextMenuStrip = Me.mnuCtxNetwork
        resources.ApplyResources(Me.lblNetwork, "lblNetwork")
        Me.lblNetwork.ImageList = Me.ImageList1
        Me.lblNetwork.Name = "lblNetwork"
        '
        'mnuCtxNetwork
        '
        Me.mnuCtxNetwork.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNetworkGetCurrentMatch, Me.mnuNetworkTest, Me.mnuNetworkConnect, Me.mnuNetworkDisconnect})
        Me.mnuCtxNetwork.Name = "mnuCtxNetwork"
        resources.ApplyResources(Me.mnuCtxNetwork, "mnuCtxNetwork")
        '
        'mnuNetworkGetCurrentMatch
        '
        Me.mnuNetworkGetCurrentMatch.Name = "mnuNetworkGetCurrentMatch"
        resources.ApplyResources(Me.mnuNetworkGetCurrentMatch, "mnuNetworkGetCurrentMatch")
        '
        'mnuNetworkTest
        '
        Me.mnuNetworkTest.Name = "mnuNetworkTest"
        resources.ApplyResources(Me.mnuNetworkTest, "mnuNetworkTest")
        '
        'mnuNetworkConnect
        '
        Me.mnuNetworkConnect.Name = "mnuNetworkConnect"
        resources.ApplyResources(Me.mnuNetworkConnect, "mnuNetworkConnect")
        '
        'mnuNetworkDisconnect
        '
        Me.mnuNetworkDisconnect.Name = "mnuNetworkDisconnect"
        resources.ApplyResources(Me.mnuNetworkDisconnect, "mnuNetworkDisconnect")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "comments.png")
        Me.ImageList1.Images.SetKeyName(1, "comment.png")
        Me.ImageList1.Images.SetKeyName(2, "network_traffic.png")
        Me.ImageList1.Images.SetKeyName(3, "network_connected.png")
        Me.ImageList1.Images.SetKeyName(4, "network_disconnected.png")
        Me.ImageList1.Images.SetKeyName(5, "network_incoming.png")
        Me.ImageList1.Images.SetKeyName(6, "network_outgoing.png")
        '
        'btnNextMatch
        '
        resources.ApplyResources(Me.btnNextMatch, "btnNextMatch")
        Me.btnNextMatch.Name = "btnNextMatch"
        Me.btnNextMatch.UseVisualStyleBackColor = True
        '
        'cboRightPlayerStatus
        '
        Me.cboRightPlayerStatus.FormattingEnabled = True
        resources.ApplyResources(Me.cboRightPlayerStatus, "cboRightPlayerStatus")
        Me.cboRightPlayerStatus.Name = "cboRightPlayerStatus"
        '
        'cboLeftPlayerStatus
        '
        Me.cboLeftPlayerStatus.FormattingEnabled = True
        resources.ApplyResources(Me.cboLeftPlayerStatus, "cboLeftPlayerStatus")
        Me.cboLeftPlayerStatus.Name = "cboLeftPlayerStatus"
        '
        'ctxOsaekomiTimer
        '
        Me.ctxOsaekomiTimer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClearOsaekomiTimer, Me.mnuSetOsaekomiTimer})
        Me.ctxOsaekomiTimer.Name = "ctxOsaekomiTimer"
        resources.ApplyResources(Me.ctxOsaekomiTimer, "ctxOsaekomiTimer")
        '
        'mnuClearOsaekomiTimer
        '
        Me.mnuClearOsaekomiTimer.Name = "mnuClearOsaekomiTimer"
        resources.ApplyResources(Me.mnuClearOsaekomiTimer, "mnuClearOsaekomiTimer")
        '
        'mnuSetOsaekomiTimer
        '
        Me.mnuSetOsaekomiTimer.Name = "mnuSetOsaekomiTimer"
        resources.ApplyResources(Me.mnuSetOsaekomiTimer, "mnuSetOsaekomiTimer")
        '
        'tmrNetwork
        '
        Me.tmrNetwork.Interval = 5000
        '
        'BackgroundNetworkConnector
        '
        '
        'ctxMainTimer
        '
        Me.ctxMainTimer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetMainTime, Me.mnuMainTimeReset})
        Me.ctxMainTimer.Name = "ctxMainTimer"
        resources.ApplyResources(Me.ctxMainTimer, "ctxMainTimer")
        '
        'mnuSetMainTime
        '
        Me.mnuSetMainTime.Name = "mnuSetMainTime"
        resources.ApplyResources(Me.mnuSetMainTime, "mnuSetMainTime")
        '
        'mnuMainTimeReset
        '
        Me.mnuMainTimeReset.Name = "mnuMainTimeReset"
        resources.ApplyResources(Me.mnuMainTimeReset, "mnuMainTimeReset")
        '
        'mnuTestNetwork
        '
        Me.mnuTestNetwork.Name = "mnuTestNetwork"
        resources.ApplyResources(Me.mnuTestNetwork, "mnuTestNetwork")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'ExportPreferencesToolStripMenuItem
        '
        Me.ExportPreferencesToolStripMenuItem.Name = "ExportPreferencesToolStripMenuItem"
        resources.ApplyResources(Me.ExportPreferencesToolStripMenuItem, "ExportPreferencesToolStripMenuItem")
        '
        'ImportPreferencesToolStripMenuItem
        '
        Me.ImportPreferencesToolStripMenuItem.Name = "ImportPreferencesToolStripMenuItem"
        resources.ApplyResources(Me.ImportPreferencesToolStripMenuItem, "ImportPreferencesToolStripMenuItem")
        '
        'MainForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.mnuCtxNetwork.ResumeLayout(False)
        Me.ctxOsaekomiTimer.ResumeLayout(False)
        Me.ctxMainTimer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen2ndWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNextMatch As System.Windows.Forms.Button
    Friend WithEvents cboRightPlayerStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeftPlayerStatus As System.Windows.Forms.ComboBox
    Friend WithEvents mnuMessenger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblNetwork As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tmrNetwork As System.Windows.Forms.Timer
    Friend WithEvents BackgroundNetworkConnector As System.ComponentModel.BackgroundWorker
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose2ndDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen2ndDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxMainTimer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSetMainTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxOsaekomiTimer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuClearOsaekomiTimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetOsaekomiTimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPresets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainTimeReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestNetwork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestNetwork2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCtxNetwork As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNetworkConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNetworkDisconnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNetworkTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNetworkGetCurrentMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPresetMatchTimes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPresetOsaekomiTimes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertRulesHereToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMatchTime5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMatchTime4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMatchTime3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMatchTime2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMatchTime1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMatchTimeOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOsaekomiTime20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOsaekomiTime15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOsaekomiTime10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOsaekomiTimeOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOsaekomi_10_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestrictionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoChokesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoArmLocksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoLegLocksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportPreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportPreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator

End Class
