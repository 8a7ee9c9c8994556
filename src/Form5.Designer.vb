<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Private serverStream As System.Net.Sockets.NetworkStream
	Private infiniteCounter As Integer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
	Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
	Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
	Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
        Friend WithEvents Terminal As System.Windows.Forms.TabPage
        Friend WithEvents Button23 As System.Windows.Forms.Button
        Friend WithEvents Button22 As System.Windows.Forms.Button
        Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
        Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
        Friend WithEvents Dxspots As System.Windows.Forms.TabPage
        Friend WithEvents Timer8 As System.Windows.Forms.Timer
        Friend WithEvents Timer7 As System.Windows.Forms.Timer
        Friend WithEvents ann As System.Windows.Forms.TabPage
        Friend WithEvents talk As System.Windows.Forms.TabPage
        Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
        Friend WithEvents chat As System.Windows.Forms.TabPage
        Friend WithEvents wcy As System.Windows.Forms.TabPage
        Friend WithEvents loginut As System.Windows.Forms.TabPage
        Friend WithEvents meter2 As System.Windows.Forms.TabPage
        Friend WithEvents meter6 As System.Windows.Forms.TabPage
        Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
        Friend WithEvents cm70 As System.Windows.Forms.TabPage
        Friend WithEvents DataGridView10 As System.Windows.Forms.DataGridView
        Friend WithEvents Bandfilter As System.Windows.Forms.TabPage
        Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
        Friend WithEvents Callfilter As System.Windows.Forms.TabPage
        Friend WithEvents DataGridView9 As System.Windows.Forms.DataGridView
        Friend WithEvents Contest As System.Windows.Forms.TabPage
        Friend WithEvents Button12 As System.Windows.Forms.Button
        Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
        Friend WithEvents Timer1 As System.Windows.Forms.Timer
        Friend WithEvents InställningarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents Timer2 As System.Windows.Forms.Timer
        Friend WithEvents Timer3 As System.Windows.Forms.Timer
        Friend WithEvents Button16 As System.Windows.Forms.Button
        Friend WithEvents Button15 As System.Windows.Forms.Button
        Friend WithEvents Button14 As System.Windows.Forms.Button
        Friend WithEvents Timer4 As System.Windows.Forms.Timer
        Friend WithEvents Timer5 As System.Windows.Forms.Timer
        Friend WithEvents Timer6 As System.Windows.Forms.Timer
        Friend WithEvents Button17 As System.Windows.Forms.Button
        Friend WithEvents Button13 As System.Windows.Forms.Button
        Friend WithEvents Button9 As System.Windows.Forms.Button
        Friend WithEvents Button8 As System.Windows.Forms.Button
        Friend WithEvents Button7 As System.Windows.Forms.Button
        Friend WithEvents Button6 As System.Windows.Forms.Button
        Friend WithEvents Button5 As System.Windows.Forms.Button
        Friend WithEvents Button4 As System.Windows.Forms.Button
        Friend WithEvents Button3 As System.Windows.Forms.Button
        Friend WithEvents Button2 As System.Windows.Forms.Button
        Friend WithEvents Button1 As System.Windows.Forms.Button
        Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
        Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
        Friend WithEvents Button11 As System.Windows.Forms.Button
        Friend WithEvents Button10 As System.Windows.Forms.Button
        Friend WithEvents Button26 As System.Windows.Forms.Button
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents Button33 As System.Windows.Forms.Button
        Friend WithEvents Button32 As System.Windows.Forms.Button
        Friend WithEvents Button31 As System.Windows.Forms.Button
        Friend WithEvents Button30 As System.Windows.Forms.Button
        Friend WithEvents Button29 As System.Windows.Forms.Button
        Friend WithEvents Button28 As System.Windows.Forms.Button
        Friend WithEvents Button27 As System.Windows.Forms.Button
        Friend WithEvents Panel2 As System.Windows.Forms.Panel
        Friend WithEvents Button34 As System.Windows.Forms.Button
        Friend WithEvents SkickaDxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
        Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
        Friend WithEvents Button36 As System.Windows.Forms.Button
        Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Digital As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView11 As System.Windows.Forms.DataGridView
    Friend WithEvents BraLänkarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrandplanHFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BandplanVHFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InställningarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkickaDxSportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BraLänkarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BandplanHFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BandplanVHSHFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WSJTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Log4omToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TropoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuroraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeaconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DxmapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SnabbkommandonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpiderCommandsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DXInformatiomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSAContestCalaenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents meter10 As System.Windows.Forms.TabPage
        Friend WithEvents DataGridView12 As System.Windows.Forms.DataGridView
        Friend WithEvents Button18 As System.Windows.Forms.Button
        Friend WithEvents EgnaAnteckningarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagnetometerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents SpaceWeatherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PskreporterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WsprnetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
        Friend WithEvents Gridfilter As System.Windows.Forms.TabPage
        Friend WithEvents DataGridView13 As System.Windows.Forms.DataGridView
        Friend WithEvents Button20 As System.Windows.Forms.Button
        Friend WithEvents ClublogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ClustermDownloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ClublogLiveStreamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotorstyrningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.InställningarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkickaDxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BraLänkarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SnabbkommandonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EgnaAnteckningarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotorstyrningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InställningarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkickaDxSportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WSJTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Log4omToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TropoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuroraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeaconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DxmapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpiderCommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXInformatiomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSAContestCalaenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagnetometerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaceWeatherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PskreporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WsprnetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClublogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClustermDownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClublogLiveStreamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BraLänkarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BandplanHFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BandplanVHSHFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Terminal = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Dxspots = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ann = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.talk = New System.Windows.Forms.TabPage()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.chat = New System.Windows.Forms.TabPage()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.wcy = New System.Windows.Forms.TabPage()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.loginut = New System.Windows.Forms.TabPage()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.meter2 = New System.Windows.Forms.TabPage()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.meter6 = New System.Windows.Forms.TabPage()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.cm70 = New System.Windows.Forms.TabPage()
        Me.DataGridView10 = New System.Windows.Forms.DataGridView()
        Me.meter10 = New System.Windows.Forms.TabPage()
        Me.DataGridView12 = New System.Windows.Forms.DataGridView()
        Me.Bandfilter = New System.Windows.Forms.TabPage()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.Callfilter = New System.Windows.Forms.TabPage()
        Me.DataGridView9 = New System.Windows.Forms.DataGridView()
        Me.Digital = New System.Windows.Forms.TabPage()
        Me.DataGridView11 = New System.Windows.Forms.DataGridView()
        Me.Contest = New System.Windows.Forms.TabPage()
        Me.Gridfilter = New System.Windows.Forms.TabPage()
        Me.DataGridView13 = New System.Windows.Forms.DataGridView()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Terminal.SuspendLayout()
        Me.Dxspots.SuspendLayout()
        Me.ann.SuspendLayout()
        Me.talk.SuspendLayout()
        Me.chat.SuspendLayout()
        Me.wcy.SuspendLayout()
        Me.loginut.SuspendLayout()
        Me.meter2.SuspendLayout()
        Me.meter6.SuspendLayout()
        Me.cm70.SuspendLayout()
        Me.meter10.SuspendLayout()
        Me.Bandfilter.SuspendLayout()
        Me.Callfilter.SuspendLayout()
        Me.Digital.SuspendLayout()
        Me.Contest.SuspendLayout()
        Me.Gridfilter.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InställningarToolStripMenuItem, Me.SkickaDxToolStripMenuItem, Me.BraLänkarToolStripMenuItem, Me.SnabbkommandonToolStripMenuItem, Me.EgnaAnteckningarToolStripMenuItem, Me.SmsToolStripMenuItem, Me.RotorstyrningToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1400, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'InställningarToolStripMenuItem
        '
        Me.InställningarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InställningarToolStripMenuItem1})
        Me.InställningarToolStripMenuItem.Name = "InställningarToolStripMenuItem"
        Me.InställningarToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.InställningarToolStripMenuItem.Text = "Inställningar"
        '
        'InställningarToolStripMenuItem1
        '
        Me.InställningarToolStripMenuItem1.Name = "InställningarToolStripMenuItem1"
        Me.InställningarToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.InställningarToolStripMenuItem1.Text = "Inställningar..."
        '
        'SkickaDxToolStripMenuItem
        '
        Me.SkickaDxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SkickaDxSportToolStripMenuItem})
        Me.SkickaDxToolStripMenuItem.Name = "SkickaDxToolStripMenuItem"
        Me.SkickaDxToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.SkickaDxToolStripMenuItem.Text = "Skicka DX spot"
        '
        'SkickaDxSportToolStripMenuItem
        '
        Me.SkickaDxSportToolStripMenuItem.Name = "SkickaDxSportToolStripMenuItem"
        Me.SkickaDxSportToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SkickaDxSportToolStripMenuItem.Text = "Skicka DX spot..."
        '
        'BraLänkarToolStripMenuItem
        '
        Me.BraLänkarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WSJTToolStripMenuItem, Me.Log4omToolStripMenuItem, Me.SSAToolStripMenuItem, Me.ToolStripMenuItem2, Me.TropoToolStripMenuItem, Me.KSTToolStripMenuItem, Me.AuroraToolStripMenuItem, Me.BeaconToolStripMenuItem, Me.EmeToolStripMenuItem, Me.DxmapToolStripMenuItem, Me.SpiderCommandsToolStripMenuItem, Me.DXInformatiomToolStripMenuItem, Me.SSAContestCalaenderToolStripMenuItem, Me.MagnetometerToolStripMenuItem, Me.SpaceWeatherToolStripMenuItem, Me.PskreporterToolStripMenuItem, Me.WsprnetToolStripMenuItem, Me.ClublogToolStripMenuItem, Me.ClustermDownloadToolStripMenuItem, Me.ClublogLiveStreamToolStripMenuItem, Me.BraLänkarToolStripMenuItem1})
        Me.BraLänkarToolStripMenuItem.Name = "BraLänkarToolStripMenuItem"
        Me.BraLänkarToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BraLänkarToolStripMenuItem.Text = "Bra länkar"
        '
        'WSJTToolStripMenuItem
        '
        Me.WSJTToolStripMenuItem.Name = "WSJTToolStripMenuItem"
        Me.WSJTToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WSJTToolStripMenuItem.Text = "WSJT"
        '
        'Log4omToolStripMenuItem
        '
        Me.Log4omToolStripMenuItem.Name = "Log4omToolStripMenuItem"
        Me.Log4omToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.Log4omToolStripMenuItem.Text = "Log4om"
        '
        'SSAToolStripMenuItem
        '
        Me.SSAToolStripMenuItem.Name = "SSAToolStripMenuItem"
        Me.SSAToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SSAToolStripMenuItem.Text = "SSA"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem2.Text = "MS"
        '
        'TropoToolStripMenuItem
        '
        Me.TropoToolStripMenuItem.Name = "TropoToolStripMenuItem"
        Me.TropoToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TropoToolStripMenuItem.Text = "Tropo"
        '
        'KSTToolStripMenuItem
        '
        Me.KSTToolStripMenuItem.Name = "KSTToolStripMenuItem"
        Me.KSTToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.KSTToolStripMenuItem.Text = "KST"
        '
        'AuroraToolStripMenuItem
        '
        Me.AuroraToolStripMenuItem.Name = "AuroraToolStripMenuItem"
        Me.AuroraToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AuroraToolStripMenuItem.Text = "Aurora"
        '
        'BeaconToolStripMenuItem
        '
        Me.BeaconToolStripMenuItem.Name = "BeaconToolStripMenuItem"
        Me.BeaconToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.BeaconToolStripMenuItem.Text = "Beacon"
        '
        'EmeToolStripMenuItem
        '
        Me.EmeToolStripMenuItem.Name = "EmeToolStripMenuItem"
        Me.EmeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EmeToolStripMenuItem.Text = "Eme"
        '
        'DxmapToolStripMenuItem
        '
        Me.DxmapToolStripMenuItem.Name = "DxmapToolStripMenuItem"
        Me.DxmapToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DxmapToolStripMenuItem.Text = "Dxmap"
        '
        'SpiderCommandsToolStripMenuItem
        '
        Me.SpiderCommandsToolStripMenuItem.Name = "SpiderCommandsToolStripMenuItem"
        Me.SpiderCommandsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SpiderCommandsToolStripMenuItem.Text = "Spider commands"
        '
        'DXInformatiomToolStripMenuItem
        '
        Me.DXInformatiomToolStripMenuItem.Name = "DXInformatiomToolStripMenuItem"
        Me.DXInformatiomToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DXInformatiomToolStripMenuItem.Text = "DX information"
        '
        'SSAContestCalaenderToolStripMenuItem
        '
        Me.SSAContestCalaenderToolStripMenuItem.Name = "SSAContestCalaenderToolStripMenuItem"
        Me.SSAContestCalaenderToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SSAContestCalaenderToolStripMenuItem.Text = "SSA contest kalender"
        '
        'MagnetometerToolStripMenuItem
        '
        Me.MagnetometerToolStripMenuItem.Name = "MagnetometerToolStripMenuItem"
        Me.MagnetometerToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.MagnetometerToolStripMenuItem.Text = "Magnetometer"
        '
        'SpaceWeatherToolStripMenuItem
        '
        Me.SpaceWeatherToolStripMenuItem.Name = "SpaceWeatherToolStripMenuItem"
        Me.SpaceWeatherToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SpaceWeatherToolStripMenuItem.Text = "Space weather"
        '
        'PskreporterToolStripMenuItem
        '
        Me.PskreporterToolStripMenuItem.Name = "PskreporterToolStripMenuItem"
        Me.PskreporterToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PskreporterToolStripMenuItem.Text = "Pskreporter"
        '
        'WsprnetToolStripMenuItem
        '
        Me.WsprnetToolStripMenuItem.Name = "WsprnetToolStripMenuItem"
        Me.WsprnetToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WsprnetToolStripMenuItem.Text = "Wsprnet"
        '
        'ClublogToolStripMenuItem
        '
        Me.ClublogToolStripMenuItem.Name = "ClublogToolStripMenuItem"
        Me.ClublogToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ClublogToolStripMenuItem.Text = "Clublog"
        '
        'ClustermDownloadToolStripMenuItem
        '
        Me.ClustermDownloadToolStripMenuItem.Name = "ClustermDownloadToolStripMenuItem"
        Me.ClustermDownloadToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ClustermDownloadToolStripMenuItem.Text = "Clusterm download"
        '
        'ClublogLiveStreamToolStripMenuItem
        '
        Me.ClublogLiveStreamToolStripMenuItem.Name = "ClublogLiveStreamToolStripMenuItem"
        Me.ClublogLiveStreamToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ClublogLiveStreamToolStripMenuItem.Text = "Clublog live stream"
        '
        'BraLänkarToolStripMenuItem1
        '
        Me.BraLänkarToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BandplanHFToolStripMenuItem, Me.BandplanVHSHFToolStripMenuItem})
        Me.BraLänkarToolStripMenuItem1.Name = "BraLänkarToolStripMenuItem1"
        Me.BraLänkarToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.BraLänkarToolStripMenuItem1.Text = "Bandplaner"
        '
        'BandplanHFToolStripMenuItem
        '
        Me.BandplanHFToolStripMenuItem.Name = "BandplanHFToolStripMenuItem"
        Me.BandplanHFToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BandplanHFToolStripMenuItem.Text = "Bandplan HF"
        '
        'BandplanVHSHFToolStripMenuItem
        '
        Me.BandplanVHSHFToolStripMenuItem.Name = "BandplanVHSHFToolStripMenuItem"
        Me.BandplanVHSHFToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BandplanVHSHFToolStripMenuItem.Text = "Bandplan VHF/UHF"
        '
        'SnabbkommandonToolStripMenuItem
        '
        Me.SnabbkommandonToolStripMenuItem.Name = "SnabbkommandonToolStripMenuItem"
        Me.SnabbkommandonToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.SnabbkommandonToolStripMenuItem.Text = "Snabbkommandon"
        '
        'EgnaAnteckningarToolStripMenuItem
        '
        Me.EgnaAnteckningarToolStripMenuItem.Name = "EgnaAnteckningarToolStripMenuItem"
        Me.EgnaAnteckningarToolStripMenuItem.Size = New System.Drawing.Size(116, 20)
        Me.EgnaAnteckningarToolStripMenuItem.Text = "Egna anteckningar"
        '
        'SmsToolStripMenuItem
        '
        Me.SmsToolStripMenuItem.Name = "SmsToolStripMenuItem"
        Me.SmsToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.SmsToolStripMenuItem.Text = "Sms"
        '
        'RotorstyrningToolStripMenuItem
        '
        Me.RotorstyrningToolStripMenuItem.Name = "RotorstyrningToolStripMenuItem"
        Me.RotorstyrningToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.RotorstyrningToolStripMenuItem.Text = "Rotorstyrning"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(5, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Anslut"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(85, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 26)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Fler kommandon"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(200, 28)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 26)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "sh/dx"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(286, 28)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(82, 26)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "sh/dx 10"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(372, 28)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(82, 26)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "sh/wwv"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(458, 28)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(82, 26)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "sh/wcy"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(544, 28)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(82, 26)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "sh/users"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(630, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(82, 26)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "sh/dx on 6m"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(716, 28)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(82, 26)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "sh/dx on 2m"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(802, 28)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(82, 26)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "sh/ann"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(888, 28)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(82, 26)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "sh/log"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(976, 31)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 12
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(1082, 28)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(40, 26)
        Me.Button23.TabIndex = 13
        Me.Button23.Text = "Kp"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1128, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Kp"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Red
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(5, 58)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(85, 26)
        Me.Button13.TabIndex = 15
        Me.Button13.Text = "2 m"
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button13.Visible = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Red
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(95, 58)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(85, 26)
        Me.Button14.TabIndex = 16
        Me.Button14.Text = "6 m"
        Me.Button14.UseVisualStyleBackColor = False
        Me.Button14.Visible = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Red
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(185, 58)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(85, 26)
        Me.Button17.TabIndex = 17
        Me.Button17.Text = "70 cm"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Red
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(275, 58)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(85, 26)
        Me.Button18.TabIndex = 18
        Me.Button18.Text = "10 m"
        Me.Button18.UseVisualStyleBackColor = False
        Me.Button18.Visible = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Yellow
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(365, 58)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(85, 26)
        Me.Button16.TabIndex = 19
        Me.Button16.Text = "Bandfilter"
        Me.Button16.UseVisualStyleBackColor = False
        Me.Button16.Visible = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Yellow
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(455, 58)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(85, 26)
        Me.Button15.TabIndex = 20
        Me.Button15.Text = "Callfilter"
        Me.Button15.UseVisualStyleBackColor = False
        Me.Button15.Visible = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Yellow
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(545, 58)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(85, 26)
        Me.Button20.TabIndex = 21
        Me.Button20.Text = "Grid"
        Me.Button20.UseVisualStyleBackColor = False
        Me.Button20.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(645, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Återansluten"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1150, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(235, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Local 00:00:00    GMT 00:00:00"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button26)
        Me.Panel1.Controls.Add(Me.Button27)
        Me.Panel1.Controls.Add(Me.Button28)
        Me.Panel1.Controls.Add(Me.Button29)
        Me.Panel1.Controls.Add(Me.Button30)
        Me.Panel1.Controls.Add(Me.Button31)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Button33)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.Button35)
        Me.Panel1.Controls.Add(Me.Button36)
        Me.Panel1.Location = New System.Drawing.Point(85, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 314)
        Me.Panel1.TabIndex = 24
        Me.Panel1.Visible = False
        '
        'Button26
        '
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(4, 4)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(140, 26)
        Me.Button26.TabIndex = 25
        Me.Button26.Text = "Version chat"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(4, 32)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(140, 26)
        Me.Button27.TabIndex = 26
        Me.Button27.Text = "sh/dx 30"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(4, 60)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(140, 26)
        Me.Button28.TabIndex = 27
        Me.Button28.Text = "sh/ann 10"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(4, 88)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(140, 26)
        Me.Button29.TabIndex = 28
        Me.Button29.Text = "sh/c"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(4, 116)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(140, 26)
        Me.Button30.TabIndex = 29
        Me.Button30.Text = "sh/cluster"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(4, 144)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(140, 26)
        Me.Button31.TabIndex = 30
        Me.Button31.Text = "sh/sun"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(4, 172)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(140, 26)
        Me.Button32.TabIndex = 31
        Me.Button32.Text = "sh/moon"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(4, 200)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(140, 26)
        Me.Button33.TabIndex = 32
        Me.Button33.Text = "sh/time"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(4, 228)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(140, 26)
        Me.Button34.TabIndex = 33
        Me.Button34.Text = "Test chat"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(4, 256)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(140, 26)
        Me.Button35.TabIndex = 34
        Me.Button35.Text = "sh/filter"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(4, 284)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(140, 26)
        Me.Button36.TabIndex = 35
        Me.Button36.Text = "sh/version"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Terminal)
        Me.TabControl1.Controls.Add(Me.Dxspots)
        Me.TabControl1.Controls.Add(Me.ann)
        Me.TabControl1.Controls.Add(Me.talk)
        Me.TabControl1.Controls.Add(Me.chat)
        Me.TabControl1.Controls.Add(Me.wcy)
        Me.TabControl1.Controls.Add(Me.loginut)
        Me.TabControl1.Controls.Add(Me.meter2)
        Me.TabControl1.Controls.Add(Me.meter6)
        Me.TabControl1.Controls.Add(Me.cm70)
        Me.TabControl1.Controls.Add(Me.meter10)
        Me.TabControl1.Controls.Add(Me.Bandfilter)
        Me.TabControl1.Controls.Add(Me.Callfilter)
        Me.TabControl1.Controls.Add(Me.Digital)
        Me.TabControl1.Controls.Add(Me.Contest)
        Me.TabControl1.Controls.Add(Me.Gridfilter)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Location = New System.Drawing.Point(0, 88)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1130, 762)
        Me.TabControl1.TabIndex = 36
        '
        'Terminal
        '
        Me.Terminal.Controls.Add(Me.DataGridView1)
        Me.Terminal.Controls.Add(Me.TextBox1)
        Me.Terminal.Location = New System.Drawing.Point(4, 22)
        Me.Terminal.Name = "Terminal"
        Me.Terminal.Size = New System.Drawing.Size(1122, 736)
        Me.Terminal.TabIndex = 0
        Me.Terminal.Text = "Terminal"
        Me.Terminal.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(1122, 716)
        Me.DataGridView1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBox1.Location = New System.Drawing.Point(0, 716)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(1122, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Dxspots
        '
        Me.Dxspots.Controls.Add(Me.DataGridView2)
        Me.Dxspots.Location = New System.Drawing.Point(4, 22)
        Me.Dxspots.Name = "Dxspots"
        Me.Dxspots.Size = New System.Drawing.Size(1122, 736)
        Me.Dxspots.TabIndex = 1
        Me.Dxspots.Text = "DX spots"
        Me.Dxspots.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView2.TabIndex = 0
        '
        'ann
        '
        Me.ann.Controls.Add(Me.DataGridView3)
        Me.ann.Location = New System.Drawing.Point(4, 22)
        Me.ann.Name = "ann"
        Me.ann.Size = New System.Drawing.Size(1122, 736)
        Me.ann.TabIndex = 2
        Me.ann.Text = "Ann"
        Me.ann.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView3.TabIndex = 0
        '
        'talk
        '
        Me.talk.Controls.Add(Me.ListBox1)
        Me.talk.Location = New System.Drawing.Point(4, 22)
        Me.talk.Name = "talk"
        Me.talk.Size = New System.Drawing.Size(1122, 736)
        Me.talk.TabIndex = 3
        Me.talk.Text = "Talk"
        Me.talk.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(1122, 736)
        Me.ListBox1.TabIndex = 0
        '
        'chat
        '
        Me.chat.Controls.Add(Me.ListBox2)
        Me.chat.Controls.Add(Me.ListBox3)
        Me.chat.Location = New System.Drawing.Point(4, 22)
        Me.chat.Name = "chat"
        Me.chat.Size = New System.Drawing.Size(1122, 736)
        Me.chat.TabIndex = 4
        Me.chat.Text = "Chat"
        Me.chat.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox2.Location = New System.Drawing.Point(0, 0)
        Me.ListBox2.IntegralHeight = False
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(722, 736)
        Me.ListBox2.TabIndex = 0
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBox3.Location = New System.Drawing.Point(722, 0)
        Me.ListBox3.IntegralHeight = False
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(400, 736)
        Me.ListBox3.TabIndex = 1
        '
        'wcy
        '
        Me.wcy.Controls.Add(Me.DataGridView7)
        Me.wcy.Location = New System.Drawing.Point(4, 22)
        Me.wcy.Name = "wcy"
        Me.wcy.Size = New System.Drawing.Size(1122, 736)
        Me.wcy.TabIndex = 5
        Me.wcy.Text = "WCY/WWV"
        Me.wcy.UseVisualStyleBackColor = True
        '
        'DataGridView7
        '
        Me.DataGridView7.AllowUserToAddRows = False
        Me.DataGridView7.AllowUserToDeleteRows = False
        Me.DataGridView7.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView7.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.ReadOnly = True
        Me.DataGridView7.RowHeadersVisible = False
        Me.DataGridView7.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView7.TabIndex = 0
        '
        'loginut
        '
        Me.loginut.Controls.Add(Me.DataGridView6)
        Me.loginut.Location = New System.Drawing.Point(4, 22)
        Me.loginut.Name = "loginut"
        Me.loginut.Size = New System.Drawing.Size(1122, 736)
        Me.loginut.TabIndex = 6
        Me.loginut.Text = "Login/ut"
        Me.loginut.UseVisualStyleBackColor = True
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView6.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.ReadOnly = True
        Me.DataGridView6.RowHeadersVisible = False
        Me.DataGridView6.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView6.TabIndex = 0
        '
        'meter2
        '
        Me.meter2.Controls.Add(Me.DataGridView4)
        Me.meter2.Location = New System.Drawing.Point(4, 22)
        Me.meter2.Name = "meter2"
        Me.meter2.Size = New System.Drawing.Size(1122, 736)
        Me.meter2.TabIndex = 7
        Me.meter2.Text = "2 m"
        Me.meter2.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView4.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView4.TabIndex = 0
        '
        'meter6
        '
        Me.meter6.Controls.Add(Me.DataGridView5)
        Me.meter6.Location = New System.Drawing.Point(4, 22)
        Me.meter6.Name = "meter6"
        Me.meter6.Size = New System.Drawing.Size(1122, 736)
        Me.meter6.TabIndex = 8
        Me.meter6.Text = "6 m"
        Me.meter6.UseVisualStyleBackColor = True
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView5.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView5.TabIndex = 0
        '
        'cm70
        '
        Me.cm70.Controls.Add(Me.DataGridView10)
        Me.cm70.Location = New System.Drawing.Point(4, 22)
        Me.cm70.Name = "cm70"
        Me.cm70.Size = New System.Drawing.Size(1122, 736)
        Me.cm70.TabIndex = 9
        Me.cm70.Text = "70 cm"
        Me.cm70.UseVisualStyleBackColor = True
        '
        'DataGridView10
        '
        Me.DataGridView10.AllowUserToAddRows = False
        Me.DataGridView10.AllowUserToDeleteRows = False
        Me.DataGridView10.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView10.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.ReadOnly = True
        Me.DataGridView10.RowHeadersVisible = False
        Me.DataGridView10.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView10.TabIndex = 0
        '
        'meter10
        '
        Me.meter10.Controls.Add(Me.DataGridView12)
        Me.meter10.Location = New System.Drawing.Point(4, 22)
        Me.meter10.Name = "meter10"
        Me.meter10.Size = New System.Drawing.Size(1122, 736)
        Me.meter10.TabIndex = 10
        Me.meter10.Text = "10 m"
        Me.meter10.UseVisualStyleBackColor = True
        '
        'DataGridView12
        '
        Me.DataGridView12.AllowUserToAddRows = False
        Me.DataGridView12.AllowUserToDeleteRows = False
        Me.DataGridView12.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView12.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView12.Name = "DataGridView12"
        Me.DataGridView12.ReadOnly = True
        Me.DataGridView12.RowHeadersVisible = False
        Me.DataGridView12.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView12.TabIndex = 0
        '
        'Bandfilter
        '
        Me.Bandfilter.Controls.Add(Me.DataGridView8)
        Me.Bandfilter.Location = New System.Drawing.Point(4, 22)
        Me.Bandfilter.Name = "Bandfilter"
        Me.Bandfilter.Size = New System.Drawing.Size(1122, 736)
        Me.Bandfilter.TabIndex = 11
        Me.Bandfilter.Text = "Bandfilter"
        Me.Bandfilter.UseVisualStyleBackColor = True
        '
        'DataGridView8
        '
        Me.DataGridView8.AllowUserToAddRows = False
        Me.DataGridView8.AllowUserToDeleteRows = False
        Me.DataGridView8.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView8.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.ReadOnly = True
        Me.DataGridView8.RowHeadersVisible = False
        Me.DataGridView8.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView8.TabIndex = 0
        '
        'Callfilter
        '
        Me.Callfilter.Controls.Add(Me.DataGridView9)
        Me.Callfilter.Location = New System.Drawing.Point(4, 22)
        Me.Callfilter.Name = "Callfilter"
        Me.Callfilter.Size = New System.Drawing.Size(1122, 736)
        Me.Callfilter.TabIndex = 12
        Me.Callfilter.Text = "Callfilter"
        Me.Callfilter.UseVisualStyleBackColor = True
        '
        'DataGridView9
        '
        Me.DataGridView9.AllowUserToAddRows = False
        Me.DataGridView9.AllowUserToDeleteRows = False
        Me.DataGridView9.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView9.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.ReadOnly = True
        Me.DataGridView9.RowHeadersVisible = False
        Me.DataGridView9.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView9.TabIndex = 0
        '
        'Digital
        '
        Me.Digital.Controls.Add(Me.DataGridView11)
        Me.Digital.Location = New System.Drawing.Point(4, 22)
        Me.Digital.Name = "Digital"
        Me.Digital.Size = New System.Drawing.Size(1122, 736)
        Me.Digital.TabIndex = 13
        Me.Digital.Text = "Digital"
        Me.Digital.UseVisualStyleBackColor = True
        '
        'DataGridView11
        '
        Me.DataGridView11.AllowUserToAddRows = False
        Me.DataGridView11.AllowUserToDeleteRows = False
        Me.DataGridView11.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView11.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.ReadOnly = True
        Me.DataGridView11.RowHeadersVisible = False
        Me.DataGridView11.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView11.TabIndex = 0
        '
        'Contest
        '
        Me.Contest.Location = New System.Drawing.Point(4, 22)
        Me.Contest.Name = "Contest"
        Me.Contest.Size = New System.Drawing.Size(1122, 736)
        Me.Contest.TabIndex = 14
        Me.Contest.Text = "Contest"
        Me.Contest.UseVisualStyleBackColor = True
        '
        'Gridfilter
        '
        Me.Gridfilter.Controls.Add(Me.DataGridView13)
        Me.Gridfilter.Location = New System.Drawing.Point(4, 22)
        Me.Gridfilter.Name = "Gridfilter"
        Me.Gridfilter.Size = New System.Drawing.Size(1122, 736)
        Me.Gridfilter.TabIndex = 15
        Me.Gridfilter.Text = "Gridfilter"
        Me.Gridfilter.UseVisualStyleBackColor = True
        '
        'DataGridView13
        '
        Me.DataGridView13.AllowUserToAddRows = False
        Me.DataGridView13.AllowUserToDeleteRows = False
        Me.DataGridView13.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView13.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView13.Name = "DataGridView13"
        Me.DataGridView13.ReadOnly = True
        Me.DataGridView13.RowHeadersVisible = False
        Me.DataGridView13.Size = New System.Drawing.Size(1122, 736)
        Me.DataGridView13.TabIndex = 0
        '
        'ListBox4
        '
        Me.ListBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.IntegralHeight = False
        Me.ListBox4.Location = New System.Drawing.Point(1135, 88)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(265, 379)
        Me.ListBox4.TabIndex = 37
        '
        'ListBox5
        '
        Me.ListBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.IntegralHeight = False
        Me.ListBox5.Location = New System.Drawing.Point(1135, 469)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(265, 381)
        Me.ListBox5.TabIndex = 38
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 10
        '
        'Timer5
        '
        '
        'Timer6
        '
        '
        'Timer7
        '
        Me.Timer7.Enabled = True
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Enabled = True
        Me.Timer8.Interval = 600000
        '
        'Timer9
        '
        Me.Timer9.Interval = 10
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1400, 850)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = False
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form5"
        Me.Text = "Clusterm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Terminal.ResumeLayout(False)
        Me.Terminal.PerformLayout()
        Me.Dxspots.ResumeLayout(False)
        Me.ann.ResumeLayout(False)
        Me.talk.ResumeLayout(False)
        Me.chat.ResumeLayout(False)
        Me.wcy.ResumeLayout(False)
        Me.loginut.ResumeLayout(False)
        Me.meter2.ResumeLayout(False)
        Me.meter6.ResumeLayout(False)
        Me.cm70.ResumeLayout(False)
        Me.meter10.ResumeLayout(False)
        Me.Bandfilter.ResumeLayout(False)
        Me.Callfilter.ResumeLayout(False)
        Me.Digital.ResumeLayout(False)
        Me.Contest.ResumeLayout(False)
        Me.Gridfilter.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
