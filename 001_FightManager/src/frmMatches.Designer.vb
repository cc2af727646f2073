<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMatches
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMatches))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEnterResults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSwapPlayerSides = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMat9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInjuryReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetMatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnShowBracket = New System.Windows.Forms.ToolStripButton()
        Me.btnPushToAux = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnterResults = New System.Windows.Forms.ToolStripButton()
        Me.btnSwapPlayerSides = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnShuffleMatches = New System.Windows.Forms.ToolStripButton()
        Me.cboMatNumber = New System.Windows.Forms.ToolStripComboBox()
        Me.lblMatNumber = New System.Windows.Forms.ToolStripLabel()
        Me.lvwMatches = New MyControls.ListViewExt2()
        Me.colNum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMat = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMatch = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPlayer1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPlayer2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMatchData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnterResults, Me.mnuSwapPlayerSides, Me.mnuMat, Me.mnuInjuryReport, Me.mnuResetMatch, Me.mnuMatchData})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'mnuEnterResults
        '
        Me.mnuEnterResults.Image = My.Resources.knode
        Me.mnuEnterResults.Name = "mnuEnterResults"
        resources.ApplyResources(Me.mnuEnterResults, "mnuEnterResults")
        '
        'mnuSwapPlayerSides
        '
        resources.ApplyResources(Me.mnuSwapPlayerSides, "mnuSwapPlayerSides")
        Me.mnuSwapPlayerSides.Name = "mnuSwapPlayerSides"
        '
        'mnuMat
        '
        Me.mnuMat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMat1, Me.mnuMat2, Me.mnuMat3, Me.mnuMat4, Me.mnuMat5, Me.mnuMat6, Me.mnuMat7, Me.mnuMat8, Me.mnuMat9})
        Me.mnuMat.Name = "mnuMat"
        resources.ApplyResources(Me.mnuMat, "mnuMat")
        '
        'mnuMat1
        '
        Me.mnuMat1.CheckOnClick = True
        Me.mnuMat1.Name = "mnuMat1"
        resources.ApplyResources(Me.mnuMat1, "mnuMat1")
        '
        'mnuMat2
        '
        Me.mnuMat2.CheckOnClick = True
        Me.mnuMat2.Name = "mnuMat2"
        resources.ApplyResources(Me.mnuMat2, "mnuMat2")
        '
        'mnuMat3
        '
        Me.mnuMat3.CheckOnClick = True
        Me.mnuMat3.Name = "mnuMat3"
        resources.ApplyResources(Me.mnuMat3, "mnuMat3")
        '
        'mnuMat4
        '
        Me.mnuMat4.CheckOnClick = True
        Me.mnuMat4.Name = "mnuMat4"
        resources.ApplyResources(Me.mnuMat4, "mnuMat4")
        '
        'mnuMat5
        '
        Me.mnuMat5.CheckOnClick = True
        Me.mnuMat5.Name = "mnuMat5"
        resources.ApplyResources(Me.mnuMat5, "mnuMat5")
        '
        'mnuMat6
        '
        Me.mnuMat6.CheckOnClick = True
        Me.mnuMat6.Name = "mnuMat6"
        resources.ApplyResources(Me.mnuMat6, "mnuMat6")
        '
        'mnuMat7
        '
        Me.mnuMat7.CheckOnClick = True
        Me.mnuMat7.Name = "mnuMat7"
        resources.ApplyResources(Me.mnuMat7, "mnuMat7")
        '
        'mnuMat8
        '
        Me.mnuMat8.CheckOnClick = True
        Me.mnuMat8.Name = "mnuMat8"
        resources.ApplyResources(Me.mnuMat8, "mnuMat8")
        '
        'mnuMat9
        '
        Me.mnuMat9.CheckOnClick = True
        Me.mnuMat9.Name = "mnuMat9"
        resources.ApplyResources(Me.mnuMat9, "mnuMat9")
        '
        'mnuInjuryReport
        '
        Me.mnuInjuryReport.Name = "mnuInjuryReport"
        resources.ApplyResources(Me.mnuInjuryReport, "mnuInjuryReport")
        '
        'mnuResetMatch
        '
        Me.mnuResetMatch.Name = "mnuResetMatch"
        resources.ApplyResources(Me.mnuResetMatch, "mnuResetMatch")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "group.png")
        Me.ImageList1.Images.SetKeyName(1, "button_ok.png")
        Me.ImageList1.Images.SetKeyName(2, "button_cancel.png")
        Me.ImageList1.Images.SetKeyName(3, "exclamation.png")
        Me.ImageList1.Images.SetKeyName(4, "status_unknown.png")
        Me.ImageList1.Images.SetKeyName(5, "next.png")
        Me.ImageList1.Images.SetKeyName(6, "stop.png")
        Me.ImageList1.Images.SetKeyName(7, "flag.png")
        Me.ImageList1.Images.SetKeyName(8, "group_error.png")
        Me.ImageList1.Images.SetKeyName(9, "next.png")
        Me.ImageList1.Images.SetKeyName(10, "NextWithZap.png")
        Me.ImageList1.Images.SetKeyName(11, "view_history.png")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShowBracket, Me.btnPushToAux, Me.ToolStripSeparator2, Me.btnEnterResults, Me.btnSwapPlayerSides, Me.ToolStripSeparator1, Me.btnShuffleMatches, Me.cboMatNumber, Me.lblMatNumber})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btnShowBracket
        '
        Me.btnShowBracket.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnShowBracket, "btnShowBracket")
        Me.btnShowBracket.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.btnShowBracket.Name = "btnShowBracket"
        '
        'btnPushToAux
        '
        Me.btnPushToAux.CheckOnClick = True
        Me.btnPushToAux.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPushToAux.Image = My.Resources.mnuOpen2ndWindow_Image
        resources.ApplyResources(Me.btnPushToAux, "btnPushToAux")
        Me.btnPushToAux.Name = "btnPushToAux"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btnEnterResults
        '
        Me.btnEnterResults.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnEnterResults, "btnEnterResults")
        Me.btnEnterResults.Image = My.Resources.knode
        Me.btnEnterResults.Name = "btnEnterResults"
        '
        'btnSwapPlayerSides
        '
        Me.btnSwapPlayerSides.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnSwapPlayerSides, "btnSwapPlayerSides")
        Me.btnSwapPlayerSides.Name = "btnSwapPlayerSides"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btnShuffleMatches
        '
        Me.btnShuffleMatches.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnShuffleMatches, "btnShuffleMatches")
        Me.btnShuffleMatches.Name = "btnShuffleMatches"
        '
        'cboMatNumber
        '
        Me.cboMatNumber.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.cboMatNumber, "cboMatNumber")
        Me.cboMatNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMatNumber.Name = "cboMatNumber"
        '
        'lblMatNumber
        '
        Me.lblMatNumber.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblMatNumber.Name = "lblMatNumber"
        resources.ApplyResources(Me.lblMatNumber, "lblMatNumber")
        '
        'lvwMatches
        '
        Me.lvwMatches.AllowColumnReorder = True
        Me.lvwMatches.AllowDrop = True
        Me.lvwMatches.AllowRowReorder = True
        resources.ApplyResources(Me.lvwMatches, "lvwMatches")
        Me.lvwMatches.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNum, Me.colMat, Me.colMatch, Me.colStatus, Me.colPlayer1, Me.colPlayer2})
        Me.lvwMatches.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvwMatches.DoubleClickActivation = False
        Me.lvwMatches.FullRowSelect = True
        Me.lvwMatches.GridLines = True
        Me.lvwMatches.HideSelection = False
        Me.lvwMatches.LargeImageList = Me.ImageList1
        Me.lvwMatches.MultiSelect = False
        Me.lvwMatches.Name = "lvwMatches"
        Me.lvwMatches.OwnerDraw = True
        Me.lvwMatches.ShowItemToolTips = True
        Me.lvwMatches.SmallImageList = Me.ImageList1
        Me.lvwMatches.UseCompatibleStateImageBehavior = False
        Me.lvwMatches.View = System.Windows.Forms.View.Details
        '
        'colNum
        '
        resources.ApplyResources(Me.colNum, "colNum")
        '
        'colMat
        '
        resources.ApplyResources(Me.colMat, "colMat")
        '
        'colMatch
        '
        resources.ApplyResources(Me.colMatch, "colMatch")
        '
        'colStatus
        '
        resources.ApplyResources(Me.colStatus, "colStatus")
        '
        'colPlayer1
        '
        resources.ApplyResources(Me.colPlayer1, "colPlayer1")
        '
        'colPlayer2
        '
        resources.ApplyResources(Me.colPlayer2, "colPlayer2")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatus})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'txtStatus
        '
        Me.txtStatus.Name = "txtStatus"
        resources.ApplyResources(Me.txtStatus, "txtStatus")
        '
        'mnuMatchData
        '
        Me.mnuMatchData.Name = "mnuMatchData"
        resources.ApplyResources(Me.mnuMatchData, "mnuMatchData")
        '
        'frmMatches
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lvwMatches)
        Me.DoubleBuffered = True
        Me.Name = "frmMatches"
        Me.ShowIcon = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwMatches As MyControls.ListViewExt2
    Friend WithEvents colMatch As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPlayer1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPlayer2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuEnterResults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnEnterResults As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnShowBracket As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSwapPlayerSides As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnShuffleMatches As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSwapPlayerSides As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuResetMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPushToAux As System.Windows.Forms.ToolStripButton
    Friend WithEvents colNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMat As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuMat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMat9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInjuryReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboMatNumber As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblMatNumber As System.Windows.Forms.ToolStripLabel
    Friend WithEvents mnuMatchData As System.Windows.Forms.ToolStripMenuItem

End Class
