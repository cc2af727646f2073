<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisplayFormJiuJitsu_JJIF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisplayFormJiuJitsu_JJIF))
        Me.txtRightPlayerName = New System.Windows.Forms.TextBox()
        Me.txtLeftPlayerName = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrIndOsaekomiAlt = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.P2Ippon3 = New MyControls.SimpleDigits()
        Me.P2Ippon2 = New MyControls.SimpleDigits()
        Me.P2Chui = New MyControls.SimpleDigits()
        Me.P2Shido = New MyControls.SimpleDigits()
        Me.P2Wazari = New MyControls.SimpleDigits()
        Me.P2Ippon1 = New MyControls.SimpleDigits()
        Me.P2Total = New MyControls.SimpleDigits()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.P1Ippon3 = New MyControls.SimpleDigits()
        Me.P1Ippon2 = New MyControls.SimpleDigits()
        Me.P1Chui = New MyControls.SimpleDigits()
        Me.P1Shido = New MyControls.SimpleDigits()
        Me.P1Wazari = New MyControls.SimpleDigits()
        Me.P1Ippon1 = New MyControls.SimpleDigits()
        Me.P1Total = New MyControls.SimpleDigits()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ledTimer = New MyControls.SimpleDigits()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.P2Ippon3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2Ippon2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2Chui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2Shido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2Wazari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2Ippon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.P1Ippon3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1Ippon2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1Chui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1Shido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1Wazari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1Ippon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.ledTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRightPlayerName
        '
        Me.txtRightPlayerName.BackColor = System.Drawing.Color.Black
        Me.txtRightPlayerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRightPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRightPlayerName.ForeColor = System.Drawing.Color.Cyan
        Me.txtRightPlayerName.Location = New System.Drawing.Point(3, 144)
        Me.txtRightPlayerName.Name = "txtRightPlayerName"
        Me.txtRightPlayerName.Size = New System.Drawing.Size(584, 46)
        Me.txtRightPlayerName.TabIndex = 2
        Me.txtRightPlayerName.Text = "Player 2"
        '
        'txtLeftPlayerName
        '
        Me.txtLeftPlayerName.BackColor = System.Drawing.Color.Black
        Me.txtLeftPlayerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLeftPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeftPlayerName.ForeColor = System.Drawing.Color.Red
        Me.txtLeftPlayerName.Location = New System.Drawing.Point(9, 0)
        Me.txtLeftPlayerName.Name = "txtLeftPlayerName"
        Me.txtLeftPlayerName.Size = New System.Drawing.Size(578, 46)
        Me.txtLeftPlayerName.TabIndex = 1
        Me.txtLeftPlayerName.Text = "Player 1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "RedLED64Off2.png")
        Me.ImageList1.Images.SetKeyName(1, "RedLED64On.png")
        Me.ImageList1.Images.SetKeyName(2, "RedLED64OnStar.png")
        Me.ImageList1.Images.SetKeyName(3, "YellowLED64Off2.png")
        Me.ImageList1.Images.SetKeyName(4, "YellowLED64On.png")
        Me.ImageList1.Images.SetKeyName(5, "YellowLED64OnStar.png")
        '
        'tmrIndOsaekomiAlt
        '
        Me.tmrIndOsaekomiAlt.Interval = 500
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "BrushedGoldBackground.jpg")
        '
        'ToolTip1
        '
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.Yellow
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 600)
        Me.TableLayoutPanel1.TabIndex = 41
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.P2Ippon3)
        Me.Panel1.Controls.Add(Me.txtRightPlayerName)
        Me.Panel1.Controls.Add(Me.P2Ippon2)
        Me.Panel1.Controls.Add(Me.P2Chui)
        Me.Panel1.Controls.Add(Me.P2Shido)
        Me.Panel1.Controls.Add(Me.P2Wazari)
        Me.Panel1.Controls.Add(Me.P2Ippon1)
        Me.Panel1.Controls.Add(Me.P2Total)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 204)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 191)
        Me.Panel1.TabIndex = 3
        '
        'P2Ippon3
        '
        Me.P2Ippon3.BackColor = System.Drawing.Color.Blue
        Me.P2Ippon3.BackColor_1 = System.Drawing.Color.Black
        Me.P2Ippon3.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Ippon3.BevelRate = 0.5!
        Me.P2Ippon3.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Ippon3.ForeColor = System.Drawing.Color.White
        Me.P2Ippon3.HighlightOpaque = CType(50, Byte)
        Me.P2Ippon3.Location = New System.Drawing.Point(480, 3)
        Me.P2Ippon3.Name = "P2Ippon3"
        Me.P2Ippon3.NoFillIfBlank = False
        Me.P2Ippon3.OffSegmentBrightness = 25
        Me.P2Ippon3.Size = New System.Drawing.Size(93, 93)
        Me.P2Ippon3.TabIndex = 17
        '
        'P2Ippon2
        '
        Me.P2Ippon2.BackColor = System.Drawing.Color.Blue
        Me.P2Ippon2.BackColor_1 = System.Drawing.Color.Black
        Me.P2Ippon2.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Ippon2.BevelRate = 0.5!
        Me.P2Ippon2.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Ippon2.ForeColor = System.Drawing.Color.White
        Me.P2Ippon2.HighlightOpaque = CType(50, Byte)
        Me.P2Ippon2.Location = New System.Drawing.Point(381, 3)
        Me.P2Ippon2.Name = "P2Ippon2"
        Me.P2Ippon2.NoFillIfBlank = False
        Me.P2Ippon2.OffSegmentBrightness = 25
        Me.P2Ippon2.Size = New System.Drawing.Size(93, 93)
        Me.P2Ippon2.TabIndex = 16
        '
        'P2Chui
        '
        Me.P2Chui.BackColor = System.Drawing.Color.Yellow
        Me.P2Chui.BackColor_1 = System.Drawing.Color.Black
        Me.P2Chui.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Chui.BevelRate = 0.5!
        Me.P2Chui.FadedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Chui.ForeColor = System.Drawing.Color.Blue
        Me.P2Chui.HighlightOpaque = CType(50, Byte)
        Me.P2Chui.Location = New System.Drawing.Point(282, 102)
        Me.P2Chui.Name = "P2Chui"
        Me.P2Chui.NoFillIfBlank = False
        Me.P2Chui.OffSegmentBrightness = 25
        Me.P2Chui.Size = New System.Drawing.Size(291, 40)
        Me.P2Chui.TabIndex = 15
        '
        'P2Shido
        '
        Me.P2Shido.BackColor = System.Drawing.Color.Yellow
        Me.P2Shido.BackColor_1 = System.Drawing.Color.Black
        Me.P2Shido.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Shido.BevelRate = 0.5!
        Me.P2Shido.FadedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Shido.ForeColor = System.Drawing.Color.Blue
        Me.P2Shido.HighlightOpaque = CType(50, Byte)
        Me.P2Shido.Location = New System.Drawing.Point(209, 75)
        Me.P2Shido.Name = "P2Shido"
        Me.P2Shido.NoFillIfBlank = False
        Me.P2Shido.OffSegmentBrightness = 25
        Me.P2Shido.Size = New System.Drawing.Size(67, 67)
        Me.P2Shido.TabIndex = 14
        '
        'P2Wazari
        '
        Me.P2Wazari.BackColor = System.Drawing.Color.Blue
        Me.P2Wazari.BackColor_1 = System.Drawing.Color.Black
        Me.P2Wazari.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Wazari.BevelRate = 0.5!
        Me.P2Wazari.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Wazari.ForeColor = System.Drawing.Color.White
        Me.P2Wazari.HighlightOpaque = CType(50, Byte)
        Me.P2Wazari.Location = New System.Drawing.Point(209, 3)
        Me.P2Wazari.Name = "P2Wazari"
        Me.P2Wazari.NoFillIfBlank = False
        Me.P2Wazari.OffSegmentBrightness = 25
        Me.P2Wazari.Size = New System.Drawing.Size(67, 67)
        Me.P2Wazari.TabIndex = 13
        '
        'P2Ippon1
        '
        Me.P2Ippon1.BackColor = System.Drawing.Color.Blue
        Me.P2Ippon1.BackColor_1 = System.Drawing.Color.Black
        Me.P2Ippon1.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Ippon1.BevelRate = 0.5!
        Me.P2Ippon1.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Ippon1.ForeColor = System.Drawing.Color.White
        Me.P2Ippon1.HighlightOpaque = CType(50, Byte)
        Me.P2Ippon1.Location = New System.Drawing.Point(282, 3)
        Me.P2Ippon1.Name = "P2Ippon1"
        Me.P2Ippon1.NoFillIfBlank = False
        Me.P2Ippon1.OffSegmentBrightness = 25
        Me.P2Ippon1.Size = New System.Drawing.Size(93, 93)
        Me.P2Ippon1.TabIndex = 12
        '
        'P2Total
        '
        Me.P2Total.BackColor = System.Drawing.Color.Transparent
        Me.P2Total.BackColor_1 = System.Drawing.Color.Black
        Me.P2Total.BackColor_2 = System.Drawing.Color.DimGray
        Me.P2Total.BevelRate = 0.5!
        Me.P2Total.FadedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2Total.ForeColor = System.Drawing.Color.Cyan
        Me.P2Total.HighlightOpaque = CType(50, Byte)
        Me.P2Total.Location = New System.Drawing.Point(579, -1)
        Me.P2Total.Name = "P2Total"
        Me.P2Total.NoFillIfBlank = False
        Me.P2Total.OffSegmentBrightness = 25
        Me.P2Total.Size = New System.Drawing.Size(215, 193)
        Me.P2Total.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.P1Ippon3)
        Me.Panel2.Controls.Add(Me.P1Ippon2)
        Me.Panel2.Controls.Add(Me.P1Chui)
        Me.Panel2.Controls.Add(Me.P1Shido)
        Me.Panel2.Controls.Add(Me.P1Wazari)
        Me.Panel2.Controls.Add(Me.P1Ippon1)
        Me.Panel2.Controls.Add(Me.P1Total)
        Me.Panel2.Controls.Add(Me.txtLeftPlayerName)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(5, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(790, 191)
        Me.Panel2.TabIndex = 4
        '
        'P1Ippon3
        '
        Me.P1Ippon3.BackColor = System.Drawing.Color.Red
        Me.P1Ippon3.BackColor_1 = System.Drawing.Color.Black
        Me.P1Ippon3.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Ippon3.BevelRate = 0.5!
        Me.P1Ippon3.BorderColor = System.Drawing.Color.Maroon
        Me.P1Ippon3.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P1Ippon3.ForeColor = System.Drawing.Color.White
        Me.P1Ippon3.HighlightOpaque = CType(50, Byte)
        Me.P1Ippon3.Location = New System.Drawing.Point(480, 52)
        Me.P1Ippon3.Name = "P1Ippon3"
        Me.P1Ippon3.NoFillIfBlank = False
        Me.P1Ippon3.OffSegmentBrightness = 25
        Me.P1Ippon3.Size = New System.Drawing.Size(93, 93)
        Me.P1Ippon3.TabIndex = 10
        '
        'P1Ippon2
        '
        Me.P1Ippon2.BackColor = System.Drawing.Color.Red
        Me.P1Ippon2.BackColor_1 = System.Drawing.Color.Black
        Me.P1Ippon2.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Ippon2.BevelRate = 0.5!
        Me.P1Ippon2.BorderColor = System.Drawing.Color.Maroon
        Me.P1Ippon2.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P1Ippon2.ForeColor = System.Drawing.Color.White
        Me.P1Ippon2.HighlightOpaque = CType(50, Byte)
        Me.P1Ippon2.Location = New System.Drawing.Point(381, 52)
        Me.P1Ippon2.Name = "P1Ippon2"
        Me.P1Ippon2.NoFillIfBlank = False
        Me.P1Ippon2.OffSegmentBrightness = 25
        Me.P1Ippon2.Size = New System.Drawing.Size(93, 93)
        Me.P1Ippon2.TabIndex = 9
        '
        'P1Chui
        '
        Me.P1Chui.BackColor = System.Drawing.Color.Yellow
        Me.P1Chui.BackColor_1 = System.Drawing.Color.Black
        Me.P1Chui.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Chui.BevelRate = 0.5!
        Me.P1Chui.BorderColor = System.Drawing.Color.Maroon
        Me.P1Chui.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.P1Chui.ForeColor = System.Drawing.Color.Red
        Me.P1Chui.HighlightOpaque = CType(50, Byte)
        Me.P1Chui.Location = New System.Drawing.Point(282, 151)
        Me.P1Chui.Name = "P1Chui"
        Me.P1Chui.NoFillIfBlank = False
        Me.P1Chui.OffSegmentBrightness = 25
        Me.P1Chui.Size = New System.Drawing.Size(291, 40)
        Me.P1Chui.TabIndex = 8
        '
        'P1Shido
        '
        Me.P1Shido.BackColor = System.Drawing.Color.Yellow
        Me.P1Shido.BackColor_1 = System.Drawing.Color.Black
        Me.P1Shido.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Shido.BevelRate = 0.5!
        Me.P1Shido.BorderColor = System.Drawing.Color.Maroon
        Me.P1Shido.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.P1Shido.ForeColor = System.Drawing.Color.Red
        Me.P1Shido.HighlightOpaque = CType(50, Byte)
        Me.P1Shido.Location = New System.Drawing.Point(209, 124)
        Me.P1Shido.Name = "P1Shido"
        Me.P1Shido.NoFillIfBlank = False
        Me.P1Shido.OffSegmentBrightness = 25
        Me.P1Shido.Size = New System.Drawing.Size(67, 67)
        Me.P1Shido.TabIndex = 7
        '
        'P1Wazari
        '
        Me.P1Wazari.BackColor = System.Drawing.Color.Red
        Me.P1Wazari.BackColor_1 = System.Drawing.Color.Black
        Me.P1Wazari.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Wazari.BevelRate = 0.5!
        Me.P1Wazari.BorderColor = System.Drawing.Color.Maroon
        Me.P1Wazari.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P1Wazari.ForeColor = System.Drawing.Color.White
        Me.P1Wazari.HighlightOpaque = CType(50, Byte)
        Me.P1Wazari.Location = New System.Drawing.Point(209, 52)
        Me.P1Wazari.Name = "P1Wazari"
        Me.P1Wazari.NoFillIfBlank = False
        Me.P1Wazari.OffSegmentBrightness = 25
        Me.P1Wazari.Size = New System.Drawing.Size(67, 67)
        Me.P1Wazari.TabIndex = 6
        '
        'P1Ippon1
        '
        Me.P1Ippon1.BackColor = System.Drawing.Color.Red
        Me.P1Ippon1.BackColor_1 = System.Drawing.Color.Black
        Me.P1Ippon1.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Ippon1.BevelRate = 0.5!
        Me.P1Ippon1.BorderColor = System.Drawing.Color.Maroon
        Me.P1Ippon1.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P1Ippon1.ForeColor = System.Drawing.Color.White
        Me.P1Ippon1.HighlightOpaque = CType(50, Byte)
        Me.P1Ippon1.Location = New System.Drawing.Point(282, 52)
        Me.P1Ippon1.Name = "P1Ippon1"
        Me.P1Ippon1.NoFillIfBlank = False
        Me.P1Ippon1.OffSegmentBrightness = 25
        Me.P1Ippon1.Size = New System.Drawing.Size(93, 93)
        Me.P1Ippon1.TabIndex = 3
        '
        'P1Total
        '
        Me.P1Total.BackColor = System.Drawing.Color.Transparent
        Me.P1Total.BackColor_1 = System.Drawing.Color.Black
        Me.P1Total.BackColor_2 = System.Drawing.Color.DimGray
        Me.P1Total.BevelRate = 0.5!
        Me.P1Total.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.P1Total.ForeColor = System.Drawing.Color.Red
        Me.P1Total.HighlightOpaque = CType(50, Byte)
        Me.P1Total.Location = New System.Drawing.Point(579, -3)
        Me.P1Total.Name = "P1Total"
        Me.P1Total.NoFillIfBlank = False
        Me.P1Total.OffSegmentBrightness = 25
        Me.P1Total.Size = New System.Drawing.Size(215, 193)
        Me.P1Total.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ledTimer)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(5, 403)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(790, 192)
        Me.Panel3.TabIndex = 5
        '
        'ledTimer
        '
        Me.ledTimer.BackColor = System.Drawing.Color.Transparent
        Me.ledTimer.BackColor_1 = System.Drawing.Color.Black
        Me.ledTimer.BackColor_2 = System.Drawing.Color.DimGray
        Me.ledTimer.BevelRate = 0.5!
        Me.ledTimer.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledTimer.ForeColor = System.Drawing.Color.Yellow
        Me.ledTimer.HighlightOpaque = CType(50, Byte)
        Me.ledTimer.Location = New System.Drawing.Point(0, 3)
        Me.ledTimer.Name = "ledTimer"
        Me.ledTimer.NoFillIfBlank = False
        Me.ledTimer.OffSegmentBrightness = 25
        Me.ledTimer.Size = New System.Drawing.Size(797, 184)
        Me.ledTimer.TabIndex = 0
        '
        'DisplayFormJiuJitsu_JJIF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DisplayFormJiuJitsu_JJIF"
        Me.Text = "Event Timer"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.P2Ippon3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2Ippon2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2Chui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2Shido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2Wazari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2Ippon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.P1Ippon3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1Ippon2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1Chui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1Shido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1Wazari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1Ippon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.ledTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtLeftPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents txtRightPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tmrIndOsaekomiAlt As System.Windows.Forms.Timer
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ledTimer As MyControls.SimpleDigits
    Friend WithEvents P2Ippon3 As MyControls.SimpleDigits
    Friend WithEvents P2Ippon2 As MyControls.SimpleDigits
    Friend WithEvents P2Chui As MyControls.SimpleDigits
    Friend WithEvents P2Shido As MyControls.SimpleDigits
    Friend WithEvents P2Wazari As MyControls.SimpleDigits
    Friend WithEvents P2Ippon1 As MyControls.SimpleDigits
    Friend WithEvents P2Total As MyControls.SimpleDigits
    Friend WithEvents P1Ippon3 As MyControls.SimpleDigits
    Friend WithEvents P1Ippon2 As MyControls.SimpleDigits
    Friend WithEvents P1Chui As MyControls.SimpleDigits
    Friend WithEvents P1Shido As MyControls.SimpleDigits
    Friend WithEvents P1Wazari As MyControls.SimpleDigits
    Friend WithEvents P1Ippon1 As MyControls.SimpleDigits
    Friend WithEvents P1Total As MyControls.SimpleDigits
End Class
