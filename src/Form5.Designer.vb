<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Private serverStream As System.Net.Sockets.NetworkStream
	Private readData As String
	Private infiniteCounter As Integer
	Public nr As Integer
	Public fel As Integer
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
    End Sub
#End Region
End Class
