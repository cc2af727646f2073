<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTransitions = New System.Windows.Forms.Button()
        Me.pnlTransitionControls = New System.Windows.Forms.Panel()
        Me.lblTranstionsTitle = New System.Windows.Forms.Label()
        Me.cboTransition = New System.Windows.Forms.ComboBox()
        Me.grdTransitionProperties = New System.Windows.Forms.PropertyGrid()
        Me.lstSlides = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgPreview = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAuxDisplay = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFirst = New System.Windows.Forms.ToolStripButton()
        Me.btnPrev = New System.Windows.Forms.ToolStripButton()
        Me.btnPlay = New System.Windows.Forms.ToolStripButton()
        Me.btnPause = New System.Windows.Forms.ToolStripButton()
        Me.btnNext = New System.Windows.Forms.ToolStripButton()
        Me.btnLast = New System.Windows.Forms.ToolStripButton()
        Me.tmrTransitionPopup = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFrameTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlTransitionControls.SuspendLayout()
        CType(Me.imgPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlTransitionControls)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstSlides)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.imgPreview)
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.btnTransitions)
        Me.Panel1.Name = "Panel1"
        '
        'btnTransitions
        '
        resources.ApplyResources(Me.btnTransitions, "btnTransitions")
        Me.btnTransitions.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnTransitions.Name = "btnTransitions"
        Me.btnTransitions.UseVisualStyleBackColor = True
        '
        'pnlTransitionControls
        '
        resources.ApplyResources(Me.pnlTransitionControls, "pnlTransitionControls")
        Me.pnlTransitionControls.Controls.Add(Me.lblTranstionsTitle)
        Me.pnlTransitionControls.Controls.Add(Me.cboTransition)
        Me.pnlTransitionControls.Controls.Add(Me.grdTransitionProperties)
        Me.pnlTransitionControls.Name = "pnlTransitionControls"
        '
        'lblTranstionsTitle
        '
        resources.ApplyResources(Me.lblTranstionsTitle, "lblTranstionsTitle")
        Me.lblTranstionsTitle.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTranstionsTitle.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.lblTranstionsTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTranstionsTitle.Name = "lblTranstionsTitle"
        '
        'cboTransition
        '
        resources.ApplyResources(Me.cboTransition, "cboTransition")
        Me.cboTransition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTransition.FormattingEnabled = True
        Me.cboTransition.Name = "cboTransition"
        '
        'grdTransitionProperties
        '
        resources.ApplyResources(Me.grdTransitionProperties, "grdTransitionProperties")
        Me.grdTransitionProperties.Name = "grdTransitionProperties"
        Me.grdTransitionProperties.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.grdTransitionProperties.ToolbarVisible = False
        '
        'lstSlides
        '
        resources.ApplyResources(Me.lstSlides, "lstSlides")
        Me.lstSlides.CheckBoxes = True
        Me.lstSlides.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        ' The groups are made here, not read from the .resx: Mono cannot add a ListViewGroup deserialized without items. frmReports_Load sets their headers.
        Me.lstSlides.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {New System.Windows.Forms.ListViewGroup("grpStatusScreens", ""), New System.Windows.Forms.ListViewGroup("grpBrackets", ""), New System.Windows.Forms.ListViewGroup("grpResults", ""), New System.Windows.Forms.ListViewGroup("grpRankings", "")})
        Me.lstSlides.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstSlides.HideSelection = False
        Me.lstSlides.LargeImageList = Me.ImageList1
        Me.lstSlides.MultiSelect = False
        Me.lstSlides.Name = "lstSlides"
        Me.lstSlides.ShowItemToolTips = True
        Me.lstSlides.SmallImageList = Me.ImageList1
        Me.lstSlides.UseCompatibleStateImageBehavior = False
        Me.lstSlides.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "view_preview.png")
        Me.ImageList1.Images.SetKeyName(1, "note.png")
        Me.ImageList1.Images.SetKeyName(2, "view_presentation.png")
        Me.ImageList1.Images.SetKeyName(3, "media_playlist.png")
        '
        'imgPreview
        '
        resources.ApplyResources(Me.imgPreview, "imgPreview")
        Me.imgPreview.Name = "imgPreview"
        Me.imgPreview.TabStop = False
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnAuxDisplay, Me.ToolStripSeparator2, Me.btnFirst, Me.btnPrev, Me.btnPlay, Me.btnPause, Me.btnNext, Me.btnLast})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btnAuxDisplay
        '
        resources.ApplyResources(Me.btnAuxDisplay, "btnAuxDisplay")
        Me.btnAuxDisplay.CheckOnClick = True
        Me.btnAuxDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAuxDisplay.Name = "btnAuxDisplay"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btnFirst
        '
        resources.ApplyResources(Me.btnFirst, "btnFirst")
        Me.btnFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFirst.Name = "btnFirst"
        '
        'btnPrev
        '
        resources.ApplyResources(Me.btnPrev, "btnPrev")
        Me.btnPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrev.Name = "btnPrev"
        '
        'btnPlay
        '
        resources.ApplyResources(Me.btnPlay, "btnPlay")
        Me.btnPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPlay.Name = "btnPlay"
        '
        'btnPause
        '
        resources.ApplyResources(Me.btnPause, "btnPause")
        Me.btnPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPause.Name = "btnPause"
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNext.Name = "btnNext"
        '
        'btnLast
        '
        resources.ApplyResources(Me.btnLast, "btnLast")
        Me.btnLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLast.Name = "btnLast"
        '
        'tmrTransitionPopup
        '
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'tmrFrameTimer
        '
        Me.tmrFrameTimer.Interval = 5000
        '
        'frmReports
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.DoubleBuffered = True
        Me.Name = "frmReports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlTransitionControls.ResumeLayout(False)
        CType(Me.imgPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents imgPreview As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnFirst As ToolStripButton
    Friend WithEvents btnPrev As ToolStripButton
    Friend WithEvents btnNext As ToolStripButton
    Friend WithEvents btnLast As ToolStripButton
    Friend WithEvents pnlTransitionControls As Panel
    Friend WithEvents btnPlay As ToolStripButton
    Friend WithEvents btnPause As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents lstSlides As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents grdTransitionProperties As PropertyGrid
    Friend WithEvents cboTransition As ComboBox
    Friend WithEvents btnTransitions As Button
    Friend WithEvents lblTranstionsTitle As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents tmrTransitionPopup As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents btnAuxDisplay As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tmrFrameTimer As Timer
End Class
