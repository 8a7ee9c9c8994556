' A Windows Forms window whose controls are declared here as WithEvents fields so that Handles
' clauses can bind their events. When the form loads, its Load handler writes a fixed descriptive
' text into one text box.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses; reassigning a
    ''' field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents CheckBox45 As CheckBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents Button23 As Button
    Friend WithEvents Label25 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents ListBox4 As ListBox
    Friend WithEvents Button24 As Button
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents Button25 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button26 As Button
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents CheckBox51 As CheckBox
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents CheckBox46 As CheckBox
    Friend WithEvents CheckBox57 As CheckBox
    Friend WithEvents CheckBox56 As CheckBox
    Friend WithEvents CheckBox55 As CheckBox
    Friend WithEvents CheckBox54 As CheckBox
    Friend WithEvents CheckBox53 As CheckBox
    Friend WithEvents CheckBox52 As CheckBox
    Friend WithEvents CheckBox60 As CheckBox
    Friend WithEvents CheckBox59 As CheckBox
    Friend WithEvents CheckBox58 As CheckBox
    Friend WithEvents Button28 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox33 As TextBox
    ''' <summary>
    ''' Being WithEvents, its Tick event can only reach a handler through a Handles clause or an
    ''' explicit AddHandler.
    ''' </summary>
    Friend WithEvents Timer2 As Timer
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label31 As Label
    Friend WithEvents CheckBox61 As CheckBox
    Friend WithEvents CheckBox62 As CheckBox
    Friend WithEvents Label32 As Label

    Private Sub TextBox2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form11_Activated(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' This runs once, when the form is first loaded and before it is first shown, so the text box
    ''' already holds its text when it appears.
    ''' </summary>
    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Plain assignment replaces any text set earlier. The trailing spaces are the only
        ' separator before the appended sentence, because no line break is added.
        TextBox24.Text = "Teldavex-14 får man spottar alla band från hela värden och man får själv filtrera       "
        ' The &= operator appends, so both sentences end up on one line unless the text box wraps
        ' them.
        TextBox24.Text &= "Teldavex-6 får man spottar 50 MHz och uppåt från Eu"
    End Sub

End Class
