<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetupTeamVsTeam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupTeamVsTeam))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabSelectTeams = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTeamB = New System.Windows.Forms.ComboBox()
        Me.cboTeamA = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabSelectCompetitors = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lstAvailableCompetitors = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRemoveFromTeamA = New System.Windows.Forms.Button()
        Me.btnAddToTeamA = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTeamA1 = New System.Windows.Forms.Label()
        Me.lstTeamA = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblTeamB1 = New System.Windows.Forms.Label()
        Me.lstTeamB = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnAddToTeamB = New System.Windows.Forms.Button()
        Me.btnRemoveFromTeamB = New System.Windows.Forms.Button()
        Me.tabSelectMatches = New System.Windows.Forms.TabPage()
        Me.lblTeamB2 = New System.Windows.Forms.Label()
        Me.lblTeamA2 = New System.Windows.Forms.Label()
        Me.txtTeamBWins = New System.Windows.Forms.TextBox()
        Me.txtTeamBPoints = New System.Windows.Forms.TextBox()
        Me.txtTeamAPoints = New System.Windows.Forms.TextBox()
        Me.txtTeamAWins = New System.Windows.Forms.TextBox()
        Me.dgvMatches = New System.Windows.Forms.DataGridView()
        Me.colWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlayerA = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colYukoA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWazaAriA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIpponA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWinsA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPointsA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlayerB = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colYukoB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWazaAriB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIpponB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWinB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPointsB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBanner = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblStepName = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.tabSelectTeams.SuspendLayout()
        Me.tabSelectCompetitors.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.tabSelectMatches.SuspendLayout()
        CType(Me.dgvMatches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBanner.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tabSelectTeams)
        Me.TabControl1.Controls.Add(Me.tabSelectCompetitors)
        Me.TabControl1.Controls.Add(Me.tabSelectMatches)
        Me.ErrorProvider1.SetError(Me.TabControl1, resources.GetString("TabControl1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.TabControl1, CType(resources.GetObject("TabControl1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.TabControl1, CType(resources.GetObject("TabControl1.IconPadding"), Integer))
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'tabSelectTeams
        '
        resources.ApplyResources(Me.tabSelectTeams, "tabSelectTeams")
        Me.tabSelectTeams.Controls.Add(Me.Label1)
        Me.tabSelectTeams.Controls.Add(Me.cboTeamB)
        Me.tabSelectTeams.Controls.Add(Me.cboTeamA)
        Me.tabSelectTeams.Controls.Add(Me.Label2)
        Me.tabSelectTeams.Name = "tabSelectTeams"
        Me.ToolTip1.SetToolTip(Me.tabSelectTeams, resources.GetString("tabSelectTeams.ToolTip"))
        Me.tabSelectTeams.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'cboTeamB
        '
        resources.ApplyResources(Me.cboTeamB, "cboTeamB")
        Me.cboTeamB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboTeamB, resources.GetString("cboTeamB.Error"))
        Me.cboTeamB.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboTeamB, CType(resources.GetObject("cboTeamB.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboTeamB, CType(resources.GetObject("cboTeamB.IconPadding"), Integer))
        Me.cboTeamB.Name = "cboTeamB"
        Me.ToolTip1.SetToolTip(Me.cboTeamB, resources.GetString("cboTeamB.ToolTip"))
        '
        'cboTeamA
        '
        resources.ApplyResources(Me.cboTeamA, "cboTeamA")
        Me.cboTeamA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboTeamA, resources.GetString("cboTeamA.Error"))
        Me.cboTeamA.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboTeamA, CType(resources.GetObject("cboTeamA.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboTeamA, CType(resources.GetObject("cboTeamA.IconPadding"), Integer))
        Me.cboTeamA.Name = "cboTeamA"
        Me.ToolTip1.SetToolTip(Me.cboTeamA, resources.GetString("cboTeamA.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'tabSelectCompetitors
        '
        resources.ApplyResources(Me.tabSelectCompetitors, "tabSelectCompetitors")
        Me.tabSelectCompetitors.Controls.Add(Me.TableLayoutPanel1)
        Me.tabSelectCompetitors.Name = "tabSelectCompetitors"
        Me.ToolTip1.SetToolTip(Me.tabSelectCompetitors, resources.GetString("tabSelectCompetitors.ToolTip"))
        Me.tabSelectCompetitors.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 3, 0)
        Me.ErrorProvider1.SetError(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.TableLayoutPanel1, CType(resources.GetObject("TableLayoutPanel1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.TableLayoutPanel1, CType(resources.GetObject("TableLayoutPanel1.IconPadding"), Integer))
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.ToolTip"))
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.lstAvailableCompetitors)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.ErrorProvider1.SetError(Me.Panel3, resources.GetString("Panel3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Panel3, CType(resources.GetObject("Panel3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Panel3, CType(resources.GetObject("Panel3.IconPadding"), Integer))
        Me.Panel3.Name = "Panel3"
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        '
        'lstAvailableCompetitors
        '
        resources.ApplyResources(Me.lstAvailableCompetitors, "lstAvailableCompetitors")
        Me.lstAvailableCompetitors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader7, Me.ColumnHeader13})
        Me.ErrorProvider1.SetError(Me.lstAvailableCompetitors, resources.GetString("lstAvailableCompetitors.Error"))
        Me.lstAvailableCompetitors.FullRowSelect = True
        Me.lstAvailableCompetitors.HideSelection = False
        Me.ErrorProvider1.SetIconAlignment(Me.lstAvailableCompetitors, CType(resources.GetObject("lstAvailableCompetitors.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lstAvailableCompetitors, CType(resources.GetObject("lstAvailableCompetitors.IconPadding"), Integer))
        Me.lstAvailableCompetitors.Name = "lstAvailableCompetitors"
        Me.ToolTip1.SetToolTip(Me.lstAvailableCompetitors, resources.GetString("lstAvailableCompetitors.ToolTip"))
        Me.lstAvailableCompetitors.UseCompatibleStateImageBehavior = False
        Me.lstAvailableCompetitors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.btnRemoveFromTeamA)
        Me.Panel2.Controls.Add(Me.btnAddToTeamA)
        Me.ErrorProvider1.SetError(Me.Panel2, resources.GetString("Panel2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Panel2, CType(resources.GetObject("Panel2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Panel2, CType(resources.GetObject("Panel2.IconPadding"), Integer))
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'btnRemoveFromTeamA
        '
        resources.ApplyResources(Me.btnRemoveFromTeamA, "btnRemoveFromTeamA")
        Me.ErrorProvider1.SetError(Me.btnRemoveFromTeamA, resources.GetString("btnRemoveFromTeamA.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnRemoveFromTeamA, CType(resources.GetObject("btnRemoveFromTeamA.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnRemoveFromTeamA, CType(resources.GetObject("btnRemoveFromTeamA.IconPadding"), Integer))
        Me.btnRemoveFromTeamA.Name = "btnRemoveFromTeamA"
        Me.ToolTip1.SetToolTip(Me.btnRemoveFromTeamA, resources.GetString("btnRemoveFromTeamA.ToolTip"))
        Me.btnRemoveFromTeamA.UseVisualStyleBackColor = True
        '
        'btnAddToTeamA
        '
        resources.ApplyResources(Me.btnAddToTeamA, "btnAddToTeamA")
        Me.ErrorProvider1.SetError(Me.btnAddToTeamA, resources.GetString("btnAddToTeamA.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnAddToTeamA, CType(resources.GetObject("btnAddToTeamA.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnAddToTeamA, CType(resources.GetObject("btnAddToTeamA.IconPadding"), Integer))
        Me.btnAddToTeamA.Name = "btnAddToTeamA"
        Me.ToolTip1.SetToolTip(Me.btnAddToTeamA, resources.GetString("btnAddToTeamA.ToolTip"))
        Me.btnAddToTeamA.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.lblTeamA1)
        Me.Panel1.Controls.Add(Me.lstTeamA)
        Me.ErrorProvider1.SetError(Me.Panel1, resources.GetString("Panel1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Panel1, CType(resources.GetObject("Panel1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Panel1, CType(resources.GetObject("Panel1.IconPadding"), Integer))
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'lblTeamA1
        '
        resources.ApplyResources(Me.lblTeamA1, "lblTeamA1")
        Me.ErrorProvider1.SetError(Me.lblTeamA1, resources.GetString("lblTeamA1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblTeamA1, CType(resources.GetObject("lblTeamA1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblTeamA1, CType(resources.GetObject("lblTeamA1.IconPadding"), Integer))
        Me.lblTeamA1.Name = "lblTeamA1"
        Me.ToolTip1.SetToolTip(Me.lblTeamA1, resources.GetString("lblTeamA1.ToolTip"))
        '
        'lstTeamA
        '
        resources.ApplyResources(Me.lstTeamA, "lstTeamA")
        Me.lstTeamA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ErrorProvider1.SetError(Me.lstTeamA, resources.GetString("lstTeamA.Error"))
        Me.lstTeamA.FullRowSelect = True
        Me.lstTeamA.HideSelection = False
        Me.ErrorProvider1.SetIconAlignment(Me.lstTeamA, CType(resources.GetObject("lstTeamA.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lstTeamA, CType(resources.GetObject("lstTeamA.IconPadding"), Integer))
        Me.lstTeamA.Name = "lstTeamA"
        Me.ToolTip1.SetToolTip(Me.lstTeamA, resources.GetString("lstTeamA.ToolTip"))
        Me.lstTeamA.UseCompatibleStateImageBehavior = False
        Me.lstTeamA.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Controls.Add(Me.lblTeamB1)
        Me.Panel4.Controls.Add(Me.lstTeamB)
        Me.ErrorProvider1.SetError(Me.Panel4, resources.GetString("Panel4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Panel4, CType(resources.GetObject("Panel4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Panel4, CType(resources.GetObject("Panel4.IconPadding"), Integer))
        Me.Panel4.Name = "Panel4"
        Me.ToolTip1.SetToolTip(Me.Panel4, resources.GetString("Panel4.ToolTip"))
        '
        'lblTeamB1
        '
        resources.ApplyResources(Me.lblTeamB1, "lblTeamB1")
        Me.ErrorProvider1.SetError(Me.lblTeamB1, resources.GetString("lblTeamB1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblTeamB1, CType(resources.GetObject("lblTeamB1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblTeamB1, CType(resources.GetObject("lblTeamB1.IconPadding"), Integer))
        Me.lblTeamB1.Name = "lblTeamB1"
        Me.ToolTip1.SetToolTip(Me.lblTeamB1, resources.GetString("lblTeamB1.ToolTip"))
        '
        'lstTeamB
        '
        resources.ApplyResources(Me.lstTeamB, "lstTeamB")
        Me.lstTeamB.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.ErrorProvider1.SetError(Me.lstTeamB, resources.GetString("lstTeamB.Error"))
        Me.lstTeamB.FullRowSelect = True
        Me.lstTeamB.HideSelection = False
        Me.ErrorProvider1.SetIconAlignment(Me.lstTeamB, CType(resources.GetObject("lstTeamB.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lstTeamB, CType(resources.GetObject("lstTeamB.IconPadding"), Integer))
        Me.lstTeamB.Name = "lstTeamB"
        Me.ToolTip1.SetToolTip(Me.lstTeamB, resources.GetString("lstTeamB.ToolTip"))
        Me.lstTeamB.UseCompatibleStateImageBehavior = False
        Me.lstTeamB.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Controls.Add(Me.btnAddToTeamB)
        Me.Panel5.Controls.Add(Me.btnRemoveFromTeamB)
        Me.ErrorProvider1.SetError(Me.Panel5, resources.GetString("Panel5.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Panel5, CType(resources.GetObject("Panel5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Panel5, CType(resources.GetObject("Panel5.IconPadding"), Integer))
        Me.Panel5.Name = "Panel5"
        Me.ToolTip1.SetToolTip(Me.Panel5, resources.GetString("Panel5.ToolTip"))
        '
        'btnAddToTeamB
        '
        resources.ApplyResources(Me.btnAddToTeamB, "btnAddToTeamB")
        Me.ErrorProvider1.SetError(Me.btnAddToTeamB, resources.GetString("btnAddToTeamB.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnAddToTeamB, CType(resources.GetObject("btnAddToTeamB.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnAddToTeamB, CType(resources.GetObject("btnAddToTeamB.IconPadding"), Integer))
        Me.btnAddToTeamB.Name = "btnAddToTeamB"
        Me.ToolTip1.SetToolTip(Me.btnAddToTeamB, resources.GetString("btnAddToTeamB.ToolTip"))
        Me.btnAddToTeamB.UseVisualStyleBackColor = True
        '
        'btnRemoveFromTeamB
        '
        resources.ApplyResources(Me.btnRemoveFromTeamB, "btnRemoveFromTeamB")
        Me.ErrorProvider1.SetError(Me.btnRemoveFromTeamB, resources.GetString("btnRemoveFromTeamB.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnRemoveFromTeamB, CType(resources.GetObject("btnRemoveFromTeamB.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnRemoveFromTeamB, CType(resources.GetObject("btnRemoveFromTeamB.IconPadding"), Integer))
        Me.btnRemoveFromTeamB.Name = "btnRemoveFromTeamB"
        Me.ToolTip1.SetToolTip(Me.btnRemoveFromTeamB, resources.GetString("btnRemoveFromTeamB.ToolTip"))
        Me.btnRemoveFromTeamB.UseVisualStyleBackColor = True
        '
        'tabSelectMatches
        '
        resources.ApplyResources(Me.tabSelectMatches, "tabSelectMatches")
        Me.tabSelectMatches.Controls.Add(Me.lblTeamB2)
        Me.tabSelectMatches.Controls.Add(Me.lblTeamA2)
        Me.tabSelectMatches.Controls.Add(Me.txtTeamBWins)
        Me.tabSelectMatches.Controls.Add(Me.txtTeamBPoints)
        Me.tabSelectMatches.Controls.Add(Me.txtTeamAPoints)
        Me.tabSelectMatches.Controls.Add(Me.txtTeamAWins)
        Me.tabSelectMatches.Controls.Add(Me.dgvMatches)
        Me.tabSelectMatches.Name = "tabSelectMatches"
        Me.ToolTip1.SetToolTip(Me.tabSelectMatches, resources.GetString("tabSelectMatches.ToolTip"))
        Me.tabSelectMatches.UseVisualStyleBackColor = True
        '
        'lblTeamB2
        '
        resources.ApplyResources(Me.lblTeamB2, "lblTeamB2")
        Me.ErrorProvider1.SetError(Me.lblTeamB2, resources.GetString("lblTeamB2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblTeamB2, CType(resources.GetObject("lblTeamB2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblTeamB2, CType(resources.GetObject("lblTeamB2.IconPadding"), Integer))
        Me.lblTeamB2.Name = "lblTeamB2"
        Me.ToolTip1.SetToolTip(Me.lblTeamB2, resources.GetString("lblTeamB2.ToolTip"))
        '
        'lblTeamA2
        '
        resources.ApplyResources(Me.lblTeamA2, "lblTeamA2")
        Me.ErrorProvider1.SetError(Me.lblTeamA2, resources.GetString("lblTeamA2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblTeamA2, CType(resources.GetObject("lblTeamA2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblTeamA2, CType(resources.GetObject("lblTeamA2.IconPadding"), Integer))
        Me.lblTeamA2.Name = "lblTeamA2"
        Me.ToolTip1.SetToolTip(Me.lblTeamA2, resources.GetString("lblTeamA2.ToolTip"))
        '
        'txtTeamBWins
        '
        resources.ApplyResources(Me.txtTeamBWins, "txtTeamBWins")
        Me.txtTeamBWins.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.txtTeamBWins, resources.GetString("txtTeamBWins.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtTeamBWins, CType(resources.GetObject("txtTeamBWins.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtTeamBWins, CType(resources.GetObject("txtTeamBWins.IconPadding"), Integer))
        Me.txtTeamBWins.Name = "txtTeamBWins"
        Me.txtTeamBWins.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtTeamBWins, resources.GetString("txtTeamBWins.ToolTip"))
        '
        'txtTeamBPoints
        '
        resources.ApplyResources(Me.txtTeamBPoints, "txtTeamBPoints")
        Me.txtTeamBPoints.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.txtTeamBPoints, resources.GetString("txtTeamBPoints.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtTeamBPoints, CType(resources.GetObject("txtTeamBPoints.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtTeamBPoints, CType(resources.GetObject("txtTeamBPoints.IconPadding"), Integer))
        Me.txtTeamBPoints.Name = "txtTeamBPoints"
        Me.txtTeamBPoints.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtTeamBPoints, resources.GetString("txtTeamBPoints.ToolTip"))
        '
        'txtTeamAPoints
        '
        resources.ApplyResources(Me.txtTeamAPoints, "txtTeamAPoints")
        Me.txtTeamAPoints.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.txtTeamAPoints, resources.GetString("txtTeamAPoints.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtTeamAPoints, CType(resources.GetObject("txtTeamAPoints.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtTeamAPoints, CType(resources.GetObject("txtTeamAPoints.IconPadding"), Integer))
        Me.txtTeamAPoints.Name = "txtTeamAPoints"
        Me.txtTeamAPoints.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtTeamAPoints, resources.GetString("txtTeamAPoints.ToolTip"))
        '
        'txtTeamAWins
        '
        resources.ApplyResources(Me.txtTeamAWins, "txtTeamAWins")
        Me.txtTeamAWins.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.txtTeamAWins, resources.GetString("txtTeamAWins.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtTeamAWins, CType(resources.GetObject("txtTeamAWins.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtTeamAWins, CType(resources.GetObject("txtTeamAWins.IconPadding"), Integer))
        Me.txtTeamAWins.Name = "txtTeamAWins"
        Me.txtTeamAWins.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtTeamAWins, resources.GetString("txtTeamAWins.ToolTip"))
        '
        'dgvMatches
        '
        resources.ApplyResources(Me.dgvMatches, "dgvMatches")
        Me.dgvMatches.AutoGenerateColumns = False
        Me.dgvMatches.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMatches.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colWeight, Me.colPlayerA, Me.colYukoA, Me.colWazaAriA, Me.colIpponA, Me.colWinsA, Me.colPointsA, Me.colPlayerB, Me.colYukoB, Me.colWazaAriB, Me.colIpponB, Me.colWinB, Me.colPointsB})
        Me.dgvMatches.DataSource = Me.BindingSource1
        Me.ErrorProvider1.SetError(Me.dgvMatches, resources.GetString("dgvMatches.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.dgvMatches, CType(resources.GetObject("dgvMatches.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.dgvMatches, CType(resources.GetObject("dgvMatches.IconPadding"), Integer))
        Me.dgvMatches.Name = "dgvMatches"
        Me.ToolTip1.SetToolTip(Me.dgvMatches, resources.GetString("dgvMatches.ToolTip"))
        '
        'colWeight
        '
        Me.colWeight.DataPropertyName = "Weight"
        Me.colWeight.DividerWidth = 5
        resources.ApplyResources(Me.colWeight, "colWeight")
        Me.colWeight.Name = "colWeight"
        Me.colWeight.ReadOnly = True
        '
        'colPlayerA
        '
        Me.colPlayerA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPlayerA.DataPropertyName = "PlayerA"
        Me.colPlayerA.FillWeight = 200.0!
        resources.ApplyResources(Me.colPlayerA, "colPlayerA")
        Me.colPlayerA.Name = "colPlayerA"
        '
        'colYukoA
        '
        Me.colYukoA.DataPropertyName = "PlayerAYuko"
        resources.ApplyResources(Me.colYukoA, "colYukoA")
        Me.colYukoA.Name = "colYukoA"
        Me.colYukoA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colWazaAriA
        '
        Me.colWazaAriA.DataPropertyName = "PlayerAWazaAri"
        resources.ApplyResources(Me.colWazaAriA, "colWazaAriA")
        Me.colWazaAriA.Name = "colWazaAriA"
        Me.colWazaAriA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colIpponA
        '
        Me.colIpponA.DataPropertyName = "PlayerAIppon"
        Me.colIpponA.DividerWidth = 1
        resources.ApplyResources(Me.colIpponA, "colIpponA")
        Me.colIpponA.Name = "colIpponA"
        Me.colIpponA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colWinsA
        '
        Me.colWinsA.DataPropertyName = "PlayerAWin"
        Me.colWinsA.DividerWidth = 1
        resources.ApplyResources(Me.colWinsA, "colWinsA")
        Me.colWinsA.Name = "colWinsA"
        Me.colWinsA.ReadOnly = True
        Me.colWinsA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colPointsA
        '
        Me.colPointsA.DataPropertyName = "PlayerAPoints"
        Me.colPointsA.DividerWidth = 5
        resources.ApplyResources(Me.colPointsA, "colPointsA")
        Me.colPointsA.Name = "colPointsA"
        Me.colPointsA.ReadOnly = True
        Me.colPointsA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colPlayerB
        '
        Me.colPlayerB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPlayerB.DataPropertyName = "PlayerB"
        Me.colPlayerB.FillWeight = 200.0!
        resources.ApplyResources(Me.colPlayerB, "colPlayerB")
        Me.colPlayerB.Name = "colPlayerB"
        Me.colPlayerB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPlayerB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colYukoB
        '
        Me.colYukoB.DataPropertyName = "PlayerBYuko"
        resources.ApplyResources(Me.colYukoB, "colYukoB")
        Me.colYukoB.Name = "colYukoB"
        Me.colYukoB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colWazaAriB
        '
        Me.colWazaAriB.DataPropertyName = "PlayerBWazaAri"
        resources.ApplyResources(Me.colWazaAriB, "colWazaAriB")
        Me.colWazaAriB.Name = "colWazaAriB"
        Me.colWazaAriB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colIpponB
        '
        Me.colIpponB.DataPropertyName = "PlayerBIppon"
        Me.colIpponB.DividerWidth = 1
        resources.ApplyResources(Me.colIpponB, "colIpponB")
        Me.colIpponB.Name = "colIpponB"
        Me.colIpponB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colWinB
        '
        Me.colWinB.DataPropertyName = "PlayerBWin"
        Me.colWinB.DividerWidth = 1
        resources.ApplyResources(Me.colWinB, "colWinB")
        Me.colWinB.Name = "colWinB"
        Me.colWinB.ReadOnly = True
        Me.colWinB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colPointsB
        '
        Me.colPointsB.DataPropertyName = "PlayerBPts"
        resources.ApplyResources(Me.colPointsB, "colPointsB")
        Me.colPointsB.Name = "colPointsB"
        Me.colPointsB.ReadOnly = True
        Me.colPointsB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'pnlBanner
        '
        resources.ApplyResources(Me.pnlBanner, "pnlBanner")
        Me.pnlBanner.BackColor = System.Drawing.Color.LightGray
        Me.pnlBanner.Controls.Add(Me.PictureBox1)
        Me.pnlBanner.Controls.Add(Me.lblStepName)
        Me.ErrorProvider1.SetError(Me.pnlBanner, resources.GetString("pnlBanner.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.pnlBanner, CType(resources.GetObject("pnlBanner.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.pnlBanner, CType(resources.GetObject("pnlBanner.IconPadding"), Integer))
        Me.pnlBanner.Name = "pnlBanner"
        Me.ToolTip1.SetToolTip(Me.pnlBanner, resources.GetString("pnlBanner.ToolTip"))
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.PictureBox1, resources.GetString("PictureBox1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.PictureBox1, CType(resources.GetObject("PictureBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.PictureBox1, CType(resources.GetObject("PictureBox1.IconPadding"), Integer))
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'lblStepName
        '
        resources.ApplyResources(Me.lblStepName, "lblStepName")
        Me.lblStepName.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.lblStepName, resources.GetString("lblStepName.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblStepName, CType(resources.GetObject("lblStepName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblStepName, CType(resources.GetObject("lblStepName.IconPadding"), Integer))
        Me.lblStepName.Name = "lblStepName"
        Me.ToolTip1.SetToolTip(Me.lblStepName, resources.GetString("lblStepName.ToolTip"))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.ErrorProvider1.SetError(Me.btnCancel, resources.GetString("btnCancel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnCancel, CType(resources.GetObject("btnCancel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnCancel, CType(resources.GetObject("btnCancel.IconPadding"), Integer))
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.ErrorProvider1.SetError(Me.btnNext, resources.GetString("btnNext.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnNext, CType(resources.GetObject("btnNext.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnNext, CType(resources.GetObject("btnNext.IconPadding"), Integer))
        Me.btnNext.Name = "btnNext"
        Me.ToolTip1.SetToolTip(Me.btnNext, resources.GetString("btnNext.ToolTip"))
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        resources.ApplyResources(Me.btnPrev, "btnPrev")
        Me.ErrorProvider1.SetError(Me.btnPrev, resources.GetString("btnPrev.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnPrev, CType(resources.GetObject("btnPrev.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnPrev, CType(resources.GetObject("btnPrev.IconPadding"), Integer))
        Me.btnPrev.Name = "btnPrev"
        Me.ToolTip1.SetToolTip(Me.btnPrev, resources.GetString("btnPrev.ToolTip"))
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        resources.ApplyResources(Me.btnFinish, "btnFinish")
        Me.ErrorProvider1.SetError(Me.btnFinish, resources.GetString("btnFinish.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnFinish, CType(resources.GetObject("btnFinish.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnFinish, CType(resources.GetObject("btnFinish.IconPadding"), Integer))
        Me.btnFinish.Name = "btnFinish"
        Me.ToolTip1.SetToolTip(Me.btnFinish, resources.GetString("btnFinish.ToolTip"))
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'frmSetupTeamVsTeam
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlBanner)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmSetupTeamVsTeam"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TabControl1.ResumeLayout(False)
        Me.tabSelectTeams.ResumeLayout(False)
        Me.tabSelectTeams.PerformLayout()
        Me.tabSelectCompetitors.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.tabSelectMatches.ResumeLayout(False)
        Me.tabSelectMatches.PerformLayout()
        CType(Me.dgvMatches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBanner.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabSelectCompetitors As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTeamA As System.Windows.Forms.ComboBox
    Friend WithEvents tabSelectTeams As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lstAvailableCompetitors As System.Windows.Forms.ListView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboTeamB As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstTeamA As System.Windows.Forms.ListView
    Friend WithEvents lstTeamB As System.Windows.Forms.ListView
    Friend WithEvents btnAddToTeamA As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRemoveFromTeamA As System.Windows.Forms.Button
    Friend WithEvents btnAddToTeamB As System.Windows.Forms.Button
    Friend WithEvents btnRemoveFromTeamB As System.Windows.Forms.Button
    Friend WithEvents tabSelectMatches As System.Windows.Forms.TabPage
    Friend WithEvents pnlBanner As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents lblStepName As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblTeamA1 As System.Windows.Forms.Label
    Friend WithEvents lblTeamB1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dgvMatches As System.Windows.Forms.DataGridView
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents txtTeamBWins As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamBPoints As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamAPoints As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamAWins As System.Windows.Forms.TextBox
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPlayerA As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colYukoA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWazaAriA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIpponA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWinsA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPointsA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPlayerB As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colYukoB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWazaAriB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIpponB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWinB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPointsB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTeamB2 As System.Windows.Forms.Label
    Friend WithEvents lblTeamA2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
