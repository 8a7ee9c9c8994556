''' <summary>
''' Sends register commands through Form5.send. Button1 sends "sh/register", Button2 sends
''' "set/register" and Button3 sends "unset/register", each followed by a space and the upper-cased
''' text of Label1. The form centres itself on screen every time it is activated.
''' </summary>
Public Class Form12


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Form5.send("sh/register " & UCase(Label1.Text))


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        Form5.send("set/register " & UCase(Label1.Text))

    End Sub



    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Form5.send("unset/register " & UCase(Label1.Text))

    End Sub

    Private Sub Form12_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.CenterToScreen()
    End Sub

    Private Sub Form12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
