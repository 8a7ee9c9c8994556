' Fills TabPage3 of Form11 from filtercallband for the entry named by ut. hantadx calls
' lescallband and lesbandcallband first, then scans ListBox6 for the item whose text equals ut. It
' copies columns 2 to 21 of the matching row into check boxes, text boxes and DateTimePicker1.
' TextBox29 turns red when that date has passed, and the form is shown only on a match.
Imports System.Data.SqlClient

Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    Public Sub hantadx(ByVal ut As Object)
        lescallband()
        lesbandcallband()
        TabControl1.SelectedTab = TabPage3
        TextBox29.Text = ut
        Dim b, c As Integer
        For b = 0 To ListBox6.Items.Count - 1
            ' The loop reads ListBox6.Text by selecting each index, so the selection is left on
            ' the match, or on the last item when nothing matches.
            ListBox6.SelectedIndex = b
            If ListBox6.Text = ut Then
                ' Rows are one-based against the zero-based list: item b = 0 reads row 1.
                c = b + 1
                CheckBox46.Checked = filtercallband(c, 2)
                CheckBox47.Checked = filtercallband(c, 3)
                CheckBox48.Checked = filtercallband(c, 4)
                CheckBox49.Checked = filtercallband(c, 5)
                CheckBox50.Checked = filtercallband(c, 6)
                CheckBox51.Checked = filtercallband(c, 7)
                CheckBox52.Checked = filtercallband(c, 8)
                CheckBox53.Checked = filtercallband(c, 9)
                CheckBox54.Checked = filtercallband(c, 10)
                CheckBox55.Checked = filtercallband(c, 11)
                CheckBox56.Checked = filtercallband(c, 12)
                CheckBox57.Checked = filtercallband(c, 13)
                CheckBox58.Checked = filtercallband(c, 14)
                CheckBox59.Checked = filtercallband(c, 15)
                CheckBox60.Checked = filtercallband(c, 16)
                TextBox30.Text = filtercallband(c, 17)
                TextBox31.Text = filtercallband(c, 18)
                TextBox32.Text = filtercallband(c, 19)
                If Len(filtercallband(c, 20)) > 5 Then
                    DateTimePicker1.Value = filtercallband(c, 20)
                Else
                    DateTimePicker1.Value = "2099-12-31 08:46:56"
                End If
                ' An empty column 21 is written back into filtercallband as "False", because
                ' converting an empty string to Boolean would throw.
                If filtercallband(c, 21) = "" Then filtercallband(c, 21) = "False"
                CheckBox61.Checked = filtercallband(c, 21)
                If DateTimePicker1.Value < Now Then
                    TextBox29.BackColor = Color.Red
                Else
                    TextBox29.BackColor = Color.White
                End If
                Me.Show()
                Exit Sub
            End If
        Next
    End Sub
End Class
