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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportCompetitors = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMessenger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuxWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenAuxWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuxWindowPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TournamentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTouramentProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClubs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAccidentReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckDivisions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCompetitors = New System.Windows.Forms.ToolStripButton()
        Me.btnMatches = New System.Windows.Forms.ToolStripButton()
        Me.btnShowBracket = New System.Windows.Forms.ToolStripButton()
        Me.btnReports = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.TournamentToolStripMenuItem, Me.mnuWindows, Me.HelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.MdiWindowListItem = Me.mnuWindows
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripMenuItem1, Me.ImportToolStripMenuItem, Me.ToolStripMenuItem6, Me.mnuMessenger, Me.mnuMessages, Me.mnuAuxWindow, Me.ToolStripMenuItem5, Me.mnuPreferences, Me.ImportSettingsToolStripMenuItem, Me.ExportSettingsToolStripMenuItem, Me.ToolStripMenuItem2, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'mnuOpen
        '
        resources.ApplyResources(Me.mnuOpen, "mnuOpen")
        Me.mnuOpen.Name = "mnuOpen"
        '
        'mnuSave
        '
        resources.ApplyResources(Me.mnuSave, "mnuSave")
        Me.mnuSave.Name = "mnuSave"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        resources.ApplyResources(Me.mnuSaveAs, "mnuSaveAs")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportCompetitors})
        resources.ApplyResources(Me.ImportToolStripMenuItem, "ImportToolStripMenuItem")
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        '
        'mnuImportCompetitors
        '
        Me.mnuImportCompetitors.Name = "mnuImportCompetitors"
        resources.ApplyResources(Me.mnuImportCompetitors, "mnuImportCompetitors")
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
        '
        'mnuMessenger
        '
        resources.ApplyResources(Me.mnuMessenger, "mnuMessenger")
        Me.mnuMessenger.Name = "mnuMessenger"
        '
        'mnuMessages
        '
        Me.mnuMessages.Name = "mnuMessages"
        resources.ApplyResources(Me.mnuMessages, "mnuMessages")
        '
        'mnuAuxWindow
        '
        Me.mnuAuxWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenAuxWindow, Me.mnuAuxWindowPos})
        Me.mnuAuxWindow.Image = My.Resources.Resources.mnuOpen2ndWindow_Image
        Me.mnuAuxWindow.Name = "mnuAuxWindow"
        resources.ApplyResources(Me.mnuAuxWindow, "mnuAuxWindow")
        '
        'mnuOpenAuxWindow
        '
        Me.mnuOpenAuxWindow.CheckOnClick = True
        Me.mnuOpenAuxWindow.Name = "mnuOpenAuxWindow"
        resources.ApplyResources(Me.mnuOpenAuxWindow, "mnuOpenAuxWindow")
        '
        'mnuAuxWindowPos
        '
        Me.mnuAuxWindowPos.Name = "mnuAuxWindowPos"
        resources.ApplyResources(Me.mnuAuxWindowPos, "mnuAuxWindowPos")
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Image = My.Resources.Resources.mnuPreferences_Image
        Me.mnuPreferences.Name = "mnuPreferences"
        resources.ApplyResources(Me.mnuPreferences, "mnuPreferences")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'mnuExit
        '
        Me.mnuExit.Image = My.Resources.Resources.mnuExit_Image
        Me.mnuExit.Name = "mnuExit"
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        '
        'TournamentToolStripMenuItem
        '
        Me.TournamentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTouramentProperties, Me.mnuRules, Me.mnuClubs, Me.mnuAccidentReport, Me.ToolStripMenuItem3, Me.mnuCheckDivisions, Me.ToolStripMenuItem4, Me.mnuReset})
        Me.TournamentToolStripMenuItem.Name = "TournamentToolStripMenuItem"
        resources.ApplyResources(Me.TournamentToolStripMenuItem, "TournamentToolStripMenuItem")
        '
        'mnuTouramentProperties
        '
        resources.ApplyResources(Me.mnuTouramentProperties, "mnuTouramentProperties")
        Me.mnuTouramentProperties.Name = "mnuTouramentProperties"
        '
        'mnuRules
        '
        resources.ApplyResources(Me.mnuRules, "mnuRules")
        Me.mnuRules.Name = "mnuRules"
        '
        'mnuClubs
        '
        Me.mnuClubs.Name = "mnuClubs"
        resources.ApplyResources(Me.mnuClubs, "mnuClubs")
        '
        'mnuAccidentReport
        '
        Me.mnuAccidentReport.Name = "mnuAccidentReport"
        resources.ApplyResources(Me.mnuAccidentReport, "mnuAccidentReport")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'mnuCheckDivisions
        '
        Me.mnuCheckDivisions.Name = "mnuCheckDivisions"
        resources.ApplyResources(Me.mnuCheckDivisions, "mnuCheckDivisions")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        resources.ApplyResources(Me.mnuReset, "mnuReset")
        '
        'mnuWindows
        '
        Me.mnuWindows.Name = "mnuWindows"
        resources.ApplyResources(Me.mnuWindows, "mnuWindows")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContents, Me.mnuAbout})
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
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnSave, Me.ToolStripSeparator1, Me.btnCompetitors, Me.btnMatches, Me.btnShowBracket, Me.btnReports})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnOpen, "btnOpen")
        Me.btnOpen.Name = "btnOpen"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btnCompetitors
        '
        Me.btnCompetitors.CheckOnClick = True
        Me.btnCompetitors.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnCompetitors, "btnCompetitors")
        Me.btnCompetitors.Name = "btnCompetitors"
        '
        'btnMatches
        '
        Me.btnMatches.CheckOnClick = True
        Me.btnMatches.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnMatches, "btnMatches")
        Me.btnMatches.Name = "btnMatches"
        '
        'btnShowBracket
        '
        Me.btnShowBracket.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnShowBracket, "btnShowBracket")
        Me.btnShowBracket.Name = "btnShowBracket"
        '
        'btnReports
        '
        Me.btnReports.CheckOnClick = True
        Me.btnReports.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnReports, "btnReports")
        Me.btnReports.Name = "btnReports"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        '
        'ImportSettingsToolStripMenuItem
        '
        Me.ImportSettingsToolStripMenuItem.Name = "ImportSettingsToolStripMenuItem"
        resources.ApplyResources(Me.ImportSettingsToolStripMenuItem, "ImportSettingsToolStripMenuItem")
        '
        'ExportSettingsToolStripMenuItem
        '
        Me.ExportSettingsToolStripMenuItem.Name = "ExportSettingsToolStripMenuItem"
        resources.ApplyResources(Me.ExportSettingsToolStripMenuItem, "ExportSettingsToolStripMenuItem")
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCompetitors As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMatches As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMessenger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAuxWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenAuxWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAuxWindowPos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReports As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowBracket As System.Windows.Forms.ToolStripButton
    Friend WithEvents TournamentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTouramentProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClubs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAccidentReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckDivisions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMessages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportCompetitors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
