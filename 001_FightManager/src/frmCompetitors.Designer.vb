<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompetitors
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompetitors))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lvwPlayers = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CompetitorContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditCompetitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TitleLabel1 = New MyControls.TitleLabel()
        Me.treDivisions = New System.Windows.Forms.TreeView()
        Me.DivisionContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDivCtxOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCtxAdjustWeightClasses = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCtxDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCtxSubstituteCompetitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCtxRemoveCompetitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDivExpandAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCollapseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivCtxSortBy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivSortByFirstName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivSortByLastName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivSortByAge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivSortByWeight = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnShowBracket = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddPlayer = New System.Windows.Forms.ToolStripButton()
        Me.btnDeletePlayer = New System.Windows.Forms.ToolStripButton()
        Me.btnEditPlayer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddDivision = New System.Windows.Forms.ToolStripButton()
        Me.btnDeleteDivision = New System.Windows.Forms.ToolStripButton()
        Me.btnEditDivision = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.CompetitorContextMenuStrip.SuspendLayout()
        Me.DivisionContextMenuStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer1)
        resources.ApplyResources(Me.ToolStripContainer1.ContentPanel, "ToolStripContainer1.ContentPanel")
        resources.ApplyResources(Me.ToolStripContainer1, "ToolStripContainer1")
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AllowDrop = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvwPlayers)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AllowDrop = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.TitleLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.treDivisions)
        '
        'lvwPlayers
        '
        Me.lvwPlayers.AllowDrop = True
        Me.lvwPlayers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader9})
        Me.lvwPlayers.ContextMenuStrip = Me.CompetitorContextMenuStrip
        resources.ApplyResources(Me.lvwPlayers, "lvwPlayers")
        Me.lvwPlayers.FullRowSelect = True
        Me.lvwPlayers.GridLines = True
        Me.lvwPlayers.HideSelection = False
        Me.lvwPlayers.LargeImageList = Me.ImageList1
        Me.lvwPlayers.Name = "lvwPlayers"
        Me.lvwPlayers.ShowItemToolTips = True
        Me.lvwPlayers.SmallImageList = Me.ImageList1
        Me.lvwPlayers.UseCompatibleStateImageBehavior = False
        Me.lvwPlayers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Tag = "100"
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Tag = "100"
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Tag = "50"
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'CompetitorContextMenuStrip
        '
        Me.CompetitorContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditCompetitor})
        Me.CompetitorContextMenuStrip.Name = "CompetitorContextMenuStrip"
        resources.ApplyResources(Me.CompetitorContextMenuStrip, "CompetitorContextMenuStrip")
        '
        'mnuEditCompetitor
        '
        Me.mnuEditCompetitor.Name = "mnuEditCompetitor"
        resources.ApplyResources(Me.mnuEditCompetitor, "mnuEditCompetitor")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "user.png")
        Me.ImageList1.Images.SetKeyName(1, "group.png")
        Me.ImageList1.Images.SetKeyName(2, "medal_bronze_1.png")
        Me.ImageList1.Images.SetKeyName(3, "medal_silver_1.png")
        Me.ImageList1.Images.SetKeyName(4, "medal_gold_1.png")
        Me.ImageList1.Images.SetKeyName(5, "female.png")
        Me.ImageList1.Images.SetKeyName(6, "award_star_bronze_1.png")
        Me.ImageList1.Images.SetKeyName(7, "award_star_silver_1.png")
        Me.ImageList1.Images.SetKeyName(8, "award_star_gold_1.png")
        Me.ImageList1.Images.SetKeyName(9, "messagebox_warning.png")
        Me.ImageList1.Images.SetKeyName(10, "no.png")
        Me.ImageList1.Images.SetKeyName(11, "exclamation.png")
        Me.ImageList1.Images.SetKeyName(12, "go_home.png")
        Me.ImageList1.Images.SetKeyName(13, "houses.png")
        Me.ImageList1.Images.SetKeyName(14, "user_gray.png")
        Me.ImageList1.Images.SetKeyName(15, "user_red.png")
        '
        'TitleLabel1
        '
        resources.ApplyResources(Me.TitleLabel1, "TitleLabel1")
        Me.TitleLabel1.Angle = 90.0!
        Me.TitleLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.TitleLabel1.BackColor2 = System.Drawing.Color.Navy
        Me.TitleLabel1.ForeColor = System.Drawing.Color.White
        Me.TitleLabel1.Name = "TitleLabel1"
        '
        'treDivisions
        '
        Me.treDivisions.AllowDrop = True
        resources.ApplyResources(Me.treDivisions, "treDivisions")
        Me.treDivisions.ContextMenuStrip = Me.DivisionContextMenuStrip
        Me.treDivisions.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawText
        Me.treDivisions.HideSelection = False
        Me.treDivisions.ImageList = Me.ImageList1
        Me.treDivisions.Name = "treDivisions"
        Me.treDivisions.ShowNodeToolTips = True
        '
        'DivisionContextMenuStrip
        '
        Me.DivisionContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDivCtxOpen, Me.mnuDivCtxEdit, Me.mnuDivCtxAdjustWeightClasses, Me.mnuDivCtxDelete, Me.mnuDivCtxSubstituteCompetitor, Me.mnuDivCtxRemoveCompetitor, Me.ToolStripMenuItem1, Me.mnuDivExpandAll, Me.mnuDivCollapseAll, Me.mnuDivCtxSortBy})
        Me.DivisionContextMenuStrip.Name = "DivisionContextMenuStrip"
        resources.ApplyResources(Me.DivisionContextMenuStrip, "DivisionContextMenuStrip")
        '
        'mnuDivCtxOpen
        '
        resources.ApplyResources(Me.mnuDivCtxOpen, "mnuDivCtxOpen")
        Me.mnuDivCtxOpen.Name = "mnuDivCtxOpen"
        '
        'mnuDivCtxEdit
        '
        Me.mnuDivCtxEdit.Name = "mnuDivCtxEdit"
        resources.ApplyResources(Me.mnuDivCtxEdit, "mnuDivCtxEdit")
        '
        'mnuDivCtxAdjustWeightClasses
        '
        Me.mnuDivCtxAdjustWeightClasses.Name = "mnuDivCtxAdjustWeightClasses"
        resources.ApplyResources(Me.mnuDivCtxAdjustWeightClasses, "mnuDivCtxAdjustWeightClasses")
        '
        'mnuDivCtxDelete
        '
        Me.mnuDivCtxDelete.Image = My.Resources.Resources.cancel_imag
        Me.mnuDivCtxDelete.Name = "mnuDivCtxDelete"
        resources.ApplyResources(Me.mnuDivCtxDelete, "mnuDivCtxDelete")
        '
        'mnuDivCtxSubstituteCompetitor
        '
        Me.mnuDivCtxSubstituteCompetitor.Name = "mnuDivCtxSubstituteCompetitor"
        resources.ApplyResources(Me.mnuDivCtxSubstituteCompetitor, "mnuDivCtxSubstituteCompetitor")
        '
        'mnuDivCtxRemoveCompetitor
        '
        Me.mnuDivCtxRemoveCompetitor.Image = My.Resources.Resources.cancel_imag
        Me.mnuDivCtxRemoveCompetitor.Name = "mnuDivCtxRemoveCompetitor"
        resources.ApplyResources(Me.mnuDivCtxRemoveCompetitor, "mnuDivCtxRemoveCompetitor")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'mnuDivExpandAll
        '
        Me.mnuDivExpandAll.Name = "mnuDivExpandAll"
        resources.ApplyResources(Me.mnuDivExpandAll, "mnuDivExpandAll")
        '
        'mnuDivCollapseAll
        '
        Me.mnuDivCollapseAll.Name = "mnuDivCollapseAll"
        resources.ApplyResources(Me.mnuDivCollapseAll, "mnuDivCollapseAll")
        '
        'mnuDivCtxSortBy
        '
        Me.mnuDivCtxSortBy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDivSortByFirstName, Me.mnuDivSortByLastName, Me.mnuDivSortByAge, Me.mnuDivSortByWeight})
        Me.mnuDivCtxSortBy.Name = "mnuDivCtxSortBy"
        resources.ApplyResources(Me.mnuDivCtxSortBy, "mnuDivCtxSortBy")
        '
        'mnuDivSortByFirstName
        '
        Me.mnuDivSortByFirstName.Name = "mnuDivSortByFirstName"
        resources.ApplyResources(Me.mnuDivSortByFirstName, "mnuDivSortByFirstName")
        '
        'mnuDivSortByLastName
        '
        Me.mnuDivSortByLastName.Name = "mnuDivSortByLastName"
        resources.ApplyResources(Me.mnuDivSortByLastName, "mnuDivSortByLastName")
        '
        'mnuDivSortByAge
        '
        Me.mnuDivSortByAge.Name = "mnuDivSortByAge"
        resources.ApplyResources(Me.mnuDivSortByAge, "mnuDivSortByAge")
        '
        'mnuDivSortByWeight
        '
        Me.mnuDivSortByWeight.Name = "mnuDivSortByWeight"
        resources.ApplyResources(Me.mnuDivSortByWeight, "mnuDivSortByWeight")
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShowBracket, Me.ToolStripSeparator1, Me.btnAddPlayer, Me.btnDeletePlayer, Me.btnEditPlayer, Me.ToolStripSeparator2, Me.btnAddDivision, Me.btnDeleteDivision, Me.btnEditDivision})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btnShowBracket
        '
        Me.btnShowBracket.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnShowBracket, "btnShowBracket")
        Me.btnShowBracket.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.btnShowBracket.Name = "btnShowBracket"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btnAddPlayer
        '
        Me.btnAddPlayer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnAddPlayer, "btnAddPlayer")
        Me.btnAddPlayer.Name = "btnAddPlayer"
        '
        'btnDeletePlayer
        '
        Me.btnDeletePlayer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnDeletePlayer, "btnDeletePlayer")
        Me.btnDeletePlayer.Name = "btnDeletePlayer"
        '
        'btnEditPlayer
        '
        Me.btnEditPlayer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnEditPlayer, "btnEditPlayer")
        Me.btnEditPlayer.Name = "btnEditPlayer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btnAddDivision
        '
        Me.btnAddDivision.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnAddDivision, "btnAddDivision")
        Me.btnAddDivision.Name = "btnAddDivision"
        '
        'btnDeleteDivision
        '
        Me.btnDeleteDivision.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnDeleteDivision, "btnDeleteDivision")
        Me.btnDeleteDivision.Name = "btnDeleteDivision"
        '
        'btnEditDivision
        '
        Me.btnEditDivision.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnEditDivision, "btnEditDivision")
        Me.btnEditDivision.Name = "btnEditDivision"
        '
        'frmCompetitors
        '
        Me.AllowDrop = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.DoubleBuffered = True
        Me.Name = "frmCompetitors"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.CompetitorContextMenuStrip.ResumeLayout(False)
        Me.DivisionContextMenuStrip.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwPlayers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddPlayer As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDeletePlayer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEditPlayer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CompetitorContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents treDivisions As System.Windows.Forms.TreeView
    Friend WithEvents DivisionContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAddDivision As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDeleteDivision As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEditDivision As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuDivCtxOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivCtxEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivCtxDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivCtxRemoveCompetitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShowBracket As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDivExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivCtxSortBy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivSortByFirstName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivSortByLastName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivSortByAge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivSortByWeight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleLabel1 As MyControls.TitleLabel
    Friend WithEvents mnuEditCompetitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuDivCtxSubstituteCompetitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDivCtxAdjustWeightClasses As System.Windows.Forms.ToolStripMenuItem

End Class
