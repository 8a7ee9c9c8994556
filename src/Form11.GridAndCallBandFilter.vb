' Keeps two user lists for this form: grid filters, stored in gridfilter.ini and shown in
' ListBox4, and per-call band filters, stored in Clustermail\call.txt and shown in ListBox6. Both
' lists live in shared arrays: gridfilter, with count gridfilternr, and the two-dimensional
' filtercallband, with row count filtercallbandnr. Rows in both arrays start at 1. A call row has
' 21 columns: the call in column 1, band flags for CheckBox46 to CheckBox60 in columns 2 to 16,
' three notes in 17 to 19, an expiry in 20 and the CheckBox61 flag in 21. After an edit,
' updaterafiltercallband rewrites the file from the array and lescallband reads it back and
' rebuilds ListBox6, so a list row index plus one is its array row.
Imports System.IO
Imports System.Windows.Forms.ListBox
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button25 uses its item count as the upper bound when listing filtercall entries.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Copies every ListBox4 item into gridfilter and the "Grid" section. Item 0 goes to key 1, so
    ''' keys 1 to n match rows 1 to n; keys above n are left as they are.
    ''' </summary>
    Public Sub sparagridfilter()
        Dim ini As New IniFile(path1 & "gridfilter.ini")
        Dim nr As Integer
        For nr = 0 To ListBox4.Items.Count - 1
            gridfilter(nr + 1) = ListBox4.Items(nr)
            ini.WriteString("Grid", nr + 1, gridfilter(nr + 1))
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds ListBox4 and gridfilter from the ini file, reading keys 1 to 500.
    ''' </summary>
    Public Sub lesgridfilter()
        Dim ini As New IniFile(path1 & "gridfilter.ini")
        Dim res As String
        Dim nr1 As Integer
        ' Any error jumps to the end, leaving whatever was loaded up to that point.
        On Error GoTo bb
        ListBox4.Items.Clear()
        gridfilternr = 0
        If My.Computer.FileSystem.FileExists(path1 & "gridfilter.ini") = True Then

            For nr1 = 1 To 500
                ' A result of "0", the default passed in, counts as no entry. Gaps are compacted:
                ' if only keys 2 and 5 exist they become gridfilter(1) and gridfilter(2), and
                ' gridfilternr ends at 2.
                res = ini.GetString("Grid", nr1, 0)
                If res <> "0" Then
                    gridfilternr += 1
                    gridfilter(gridfilternr) = res
                    ListBox4.Items.Add(gridfilter(gridfilternr))
                End If
            Next

        End If
bb:
    End Sub

    ''' <summary>
    ''' Runs tarbortgridfilter before the save, then reloads from the file so that gridfilter and
    ''' gridfilternr come from what was just written.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        tarbortgridfilter()
        sparagridfilter()
        lesgridfilter()
        Me.Hide()
    End Sub

    Private Sub TextBox28_TextChanged(sender As Object, e As EventArgs) Handles TextBox28.TextChanged

    End Sub

    Private Sub TextBox28_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox28.KeyDown
        ' Entries are stored in upper case, and duplicates are not checked.
        If e.KeyValue = Keys.Enter And TextBox28.Text <> "" Then
            ListBox4.Items.Add(UCase(TextBox28.Text))
            TextBox28.Text = ""
        End If
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox4.SelectedIndexChanged
    End Sub

    Private Sub ListBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox4.KeyDown
        Dim i As Integer
        If e.KeyCode = Keys.Delete Then
            ' Delete asks before removing the selected grid. The change stays in the list until
            ' Button23 saves it.
            i = MsgBox("Ta bort Grid?", vbOKCancel)
            ' With no row selected there is nothing to remove.
            If i = MsgBoxResult.Ok AndAlso ListBox4.SelectedIndex >= 0 Then
                ListBox4.Items.RemoveAt(ListBox4.SelectedIndex)
            End If
        End If
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub CheckBox27_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox27.CheckedChanged
    End Sub


    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim nr1 As Integer
        ListBox5.Items.Clear()
        ' Shows the 20 entries of ferg, which ListBox5_Click uses as colours.
        For nr1 = 1 To 20
            ListBox5.Items.Add(ferg(nr1))
        Next
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Dim nr1 As Integer
        ListBox5.Items.Clear()
        ' List row i holds entry i+1, labelled (i+1) Mod 20. Row 0 is labelled 1 and row 19 is
        ' labelled 0, and ListBox5_Click gives them ferg(1) and ferg(20). The loop stops at
        ' ListBox1's count minus one, not at a filtercall size.
        For nr1 = 1 To ListBox1.Items.Count - 1
            ListBox5.Items.Add(nr1 Mod 20 & "  " & filtercall(nr1))
        Next
    End Sub

    Private Sub ListBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedIndexChanged

    End Sub

    Private Sub ListBox5_Click(sender As Object, e As EventArgs) Handles ListBox5.Click
        ' The colour index cycles every 20 list rows; row 0 shows ferg(1).
        PictureBox1.BackColor = ferg(ListBox5.SelectedIndex Mod 20 + 1)
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        spara()
    End Sub
    ''' <summary>
    ''' Saves the call typed in TextBox29. A call that is already in the array is updated in place,
    ''' and any other call is added as a new line in the file. Errors are caught and ignored without
    ''' a message.
    ''' </summary>
    Sub spara()
        Dim ut As String
        Dim nr As Integer
        Try
            ' The record is comma-separated, so a comma in a note would shift the later fields.
            TextBox30.Text = Replace(TextBox30.Text, ",", ";")
            TextBox31.Text = Replace(TextBox31.Text, ",", ";")
            TextBox32.Text = Replace(TextBox32.Text, ",", ";")
            ' Stored calls are upper case because both paths write UCase of the text, so this
            ' comparison matches regardless of typed case. Only the first matching row is updated.
            For nr = 1 To filtercallbandnr
                If UCase(TextBox29.Text) = filtercallband(nr, 1) Then
                    ut = UCase(TextBox29.Text) & "," & CheckBox46.Checked & "," & CheckBox47.Checked & "," & CheckBox48.Checked & "," & CheckBox49.Checked & "," & CheckBox50.Checked & "," & CheckBox51.Checked & "," & CheckBox52.Checked & "," & CheckBox53.Checked & "," & CheckBox54.Checked & "," & CheckBox55.Checked & "," & CheckBox56.Checked & "," & CheckBox57.Checked & "," & CheckBox58.Checked & "," & CheckBox59.Checked & "," & CheckBox60.Checked & "," & TextBox30.Text & "," & TextBox31.Text & "," & TextBox32.Text & "," & DateTimePicker1.Value & "," & CheckBox61.Checked
                    filtercallband(nr, 2) = CheckBox46.Checked
                    filtercallband(nr, 3) = CheckBox47.Checked
                    filtercallband(nr, 4) = CheckBox48.Checked
                    filtercallband(nr, 5) = CheckBox49.Checked
                    filtercallband(nr, 6) = CheckBox50.Checked
                    filtercallband(nr, 7) = CheckBox51.Checked
                    filtercallband(nr, 8) = CheckBox52.Checked
                    filtercallband(nr, 9) = CheckBox53.Checked
                    filtercallband(nr, 10) = CheckBox54.Checked
                    filtercallband(nr, 11) = CheckBox55.Checked
                    filtercallband(nr, 12) = CheckBox56.Checked
                    filtercallband(nr, 13) = CheckBox57.Checked
                    filtercallband(nr, 14) = CheckBox58.Checked
                    filtercallband(nr, 15) = CheckBox59.Checked
                    filtercallband(nr, 16) = CheckBox60.Checked
                    filtercallband(nr, 17) = TextBox30.Text
                    filtercallband(nr, 18) = TextBox31.Text
                    filtercallband(nr, 19) = TextBox32.Text
                    filtercallband(nr, 20) = DateTimePicker1.Value
                    filtercallband(nr, 21) = CheckBox61.Checked

                    ' Sorting before the rewrite keeps call.txt in call order. lescallband then
                    ' rebuilds ListBox6 so its rows line up with the array again.
                    sort()
                    updaterafiltercallband()
                    lescallband()
                    TextBox29.Text = ""
                    Exit Sub
                End If
            Next
            ut = UCase(TextBox29.Text) & "," & CheckBox46.Checked & "," & CheckBox47.Checked & "," & CheckBox48.Checked & "," & CheckBox49.Checked & "," & CheckBox50.Checked & "," & CheckBox51.Checked & "," & CheckBox52.Checked & "," & CheckBox53.Checked & "," & CheckBox54.Checked & "," & CheckBox55.Checked & "," & CheckBox56.Checked & "," & CheckBox57.Checked & "," & CheckBox58.Checked & "," & CheckBox59.Checked & "," & CheckBox60.Checked & "," & TextBox30.Text & "," & TextBox31.Text & "," & TextBox32.Text & "," & DateTimePicker1.Value & "," & CheckBox61.Checked
            ' A call with no matching row is appended to the end of the file, and the file is then
            ' read back. The sorted rows are written and read again, so ListBox6 keeps their order.
            sparanyfiltercallband(ut)
            ' This read loads the appended line into the array so that sort can place it.
            lescallband()
            sort()
            updaterafiltercallband()
            lescallband()
            TextBox29.Text = ""
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites call.txt (append is False) with one line per array row. Each line holds 21
    ''' comma-joined columns with no comma after the last.
    ''' </summary>
    Sub updaterafiltercallband()
        Try
            Dim nr As Integer
            Dim nr1 As Integer
            Dim ut As String
            Dim con As IO.StreamWriter
            con = New IO.StreamWriter(path1 & "Clustermail\call.txt", False)
            For nr = 1 To filtercallbandnr
                ut = ""
                ' Rows marked "***" by ListBox6_KeyDown are left out here, which is how a deletion
                ' reaches the file. The next lescallband renumbers the rows that remain.
                If filtercallband(nr, 1) <> "***" Then
                    For nr1 = 1 To 21
                        If nr1 < 21 Then
                            ut = ut & filtercallband(nr, nr1) & ","
                        Else
                            ut = ut & filtercallband(nr, nr1)
                        End If
                    Next
                    con.WriteLine(ut)
                End If
            Next
            con.Close()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Bubble sort on column 1, comparing strings and swapping all 21 columns. After every swap it
    ''' starts again from the top, and it ends only after a full pass with no swap. For rows
    ''' "B","A": nr=2 swaps them, the restart finds no further swap, and the loop ends.
    ''' </summary>
    Sub sort()
        Try
            Dim nr As Integer
            Dim ut As String
            Dim nr1 As Integer


bb:
            For nr = 2 To filtercallbandnr

                If filtercallband(nr - 1, 1) > filtercallband(nr, 1) Then
                    For nr1 = 1 To 21
                        ut = filtercallband(nr - 1, nr1)
                        filtercallband(nr - 1, nr1) = filtercallband(nr, nr1)
                        filtercallband(nr, nr1) = ut
                    Next nr1
                    GoTo bb

                End If

            Next nr
        Catch
            MsgBox("FEL SORT")
        End Try

    End Sub
    ''' <summary>
    ''' Appends one line to call.txt. If that fails and the Clustermail folder is missing, it
    ''' creates the folder and tries once more. After the folder exists, Exists is true, so a second
    ''' failure shows a message instead of looping.
    ''' </summary>
    Sub sparanyfiltercallband(ByVal ut)

ab:     Try
            Dim con As IO.StreamWriter
            con = New IO.StreamWriter(path1 & "Clustermail\call.txt", True)
            con.WriteLine(ut)
            con.Close()
        Catch
            If System.IO.Directory.Exists(path1 & "Clustermail\") = False Then
                System.IO.Directory.CreateDirectory(path1 & "Clustermail\")
                GoTo ab
            Else : MsgBox("Fel sparany filter creating")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Appends a line to syslog.txt under path1. Failures are ignored.
    ''' </summary>
    Sub sparasyslog(ByVal ut)
        Try

            Dim con As IO.StreamWriter
            con = New IO.StreamWriter(path1 & "syslog.txt", True)
            con.WriteLine(ut)
            con.Close()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Parses call.txt into filtercallband and fills ListBox6 in array order.
    ''' </summary>
    Sub lescallband()
        Dim file1 As String
        Dim ut As String
        Dim inl As String
        Dim nr As Integer
        Dim nr1 As Integer
        Dim r As StreamReader

        file1 = path1 & "Clustermail\call.txt"

        ListBox6.Items.Clear()
        Try
            ' The count is reset first, so rows left over from an earlier load beyond the new
            ' count are ignored.
            filtercallbandnr = 0
            r = New IO.StreamReader(file1)
            inl = r.ReadLine
            ut = inl
' GoTo bb re-evaluates this test on every line. ut still holds the previous line when the test
' runs. At end of file the pass sets ut to Nothing, which VB treats as equal to "", so nothing is
' parsed. The next test then sees Nothing and leaves the loop.
bb:         Do While Not ut Is Nothing
                ut = inl
                nr = 0
                If ut <> "" Then
                    ' A line with no comma is skipped. Otherwise each field goes into columns 1, 2
                    ' and so on, and the text after the last comma goes into the next column:
                    ' "X,True,False" gives "X", "True" and "False" in columns 1 to 3.
                    nr1 = InStr(ut, ",")
                    If nr1 > 0 Then
                        filtercallbandnr = filtercallbandnr + 1
cc:                     nr += 1
                        filtercallband(filtercallbandnr, nr) = Mid(ut, 1, nr1 - 1)
                        ut = Mid(ut, nr1 + 1)
                        nr1 = InStr(ut, ",")
                        If nr1 > 0 Then GoTo cc
                        filtercallband(filtercallbandnr, nr + 1) = ut
                    End If
                End If
                inl = r.ReadLine
                GoTo bb
            Loop
            r.Close()
            ' Expired entries are wrapped in "(((((" and ")))))". Rows with column 21 "True" get a
            ' "!!!" prefix, so ListBox6 text can differ from the call itself.
            For nr = 1 To filtercallbandnr
                ' Field 20 is read as a date and compared with Date.Now. A value of five characters
                ' or fewer means no expiry, and the entry is never bracketed.
                If Len(filtercallband(nr, 20)) > 5 AndAlso CDate(filtercallband(nr, 20)) < Date.Now Then
                    If filtercallband(nr, 21) = "True" Then
                        ListBox6.Items.Add("!!!" & "(((((" & filtercallband(nr, 1) & ")))))")
                    Else
                        ListBox6.Items.Add("(((((" & filtercallband(nr, 1) & ")))))")
                    End If
                Else
                    If filtercallband(nr, 21) = "True" Then
                        ListBox6.Items.Add("!!!" & filtercallband(nr, 1))
                    Else
                        ListBox6.Items.Add(filtercallband(nr, 1))
                    End If
                End If
            Next
        Catch
            If r IsNot Nothing Then r.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Labels the 15 band boxes. CheckBox46 is column 2 of a call row and CheckBox60 is column 16,
    ''' so this order must match spara and ListBox6_Click.
    ''' </summary>
    Sub lesbandcallband()
        CheckBox46.Text = "23cm"
        CheckBox47.Text = "70cm"
        CheckBox48.Text = "2m"
        CheckBox49.Text = "4m"
        CheckBox50.Text = "6m"
        CheckBox51.Text = "10m"
        CheckBox52.Text = "12m"
        CheckBox53.Text = "15m"
        CheckBox54.Text = "17m"
        CheckBox55.Text = "20m"
        CheckBox56.Text = "30m"
        CheckBox57.Text = "40m"
        CheckBox58.Text = "60m"
        CheckBox59.Text = "80m"
        CheckBox60.Text = "160m"
    End Sub
    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub ListBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox6.SelectedIndexChanged

    End Sub

    Private Sub ListBox6_Click(sender As Object, e As EventArgs) Handles ListBox6.Click
        Dim nr As Integer
        ' Maps the list row to the array row. This relies on lescallband having added rows in
        ' array order.
        nr = ListBox6.SelectedIndex + 1
        TextBox29.Text = filtercallband(nr, 1)
        CheckBox46.Checked = filtercallband(nr, 2)
        CheckBox47.Checked = filtercallband(nr, 3)
        CheckBox48.Checked = filtercallband(nr, 4)
        CheckBox49.Checked = filtercallband(nr, 5)
        CheckBox50.Checked = filtercallband(nr, 6)
        CheckBox51.Checked = filtercallband(nr, 7)
        CheckBox52.Checked = filtercallband(nr, 8)
        CheckBox53.Checked = filtercallband(nr, 9)
        CheckBox54.Checked = filtercallband(nr, 10)
        CheckBox55.Checked = filtercallband(nr, 11)
        CheckBox56.Checked = filtercallband(nr, 12)
        CheckBox57.Checked = filtercallband(nr, 13)
        CheckBox58.Checked = filtercallband(nr, 14)
        CheckBox59.Checked = filtercallband(nr, 15)
        CheckBox60.Checked = filtercallband(nr, 16)
        TextBox30.Text = filtercallband(nr, 17)
        TextBox31.Text = filtercallband(nr, 18)
        TextBox32.Text = filtercallband(nr, 19)
        ' The same five-character test as in lescallband. A row with no expiry gets a far-future
        ' value, so it is not shown red.
        If Len(filtercallband(nr, 20)) > 5 Then
            DateTimePicker1.Value = filtercallband(nr, 20)
        Else
            DateTimePicker1.Value = "2099-12-31 08:46:56"
        End If
        ' An empty column 21 becomes "False" so that converting it to Boolean for CheckBox61 does
        ' not throw.
        If filtercallband(nr, 21) = "" Then filtercallband(nr, 21) = "False"
        CheckBox61.Checked = filtercallband(nr, 21)
        ' This test compares real DateTime values, as the list does when it is built.
        If DateTimePicker1.Value < Date.Now Then
            TextBox29.BackColor = Color.Red
        Else
            TextBox29.BackColor = Color.White
        End If
    End Sub

    Private Sub ListBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox6.KeyDown
        Dim i As Integer
        Dim nr As Integer
        If e.KeyCode = Keys.Delete Then
            ' Deletion marks the call "***" instead of removing it. The rewrite then drops the
            ' row, and the reload shifts the rows after it up by one.
            nr = ListBox6.SelectedIndex + 1
            i = MsgBox("Ta bort call? " & ListBox6.Text, vbOKCancel)
            If i = MsgBoxResult.Ok Then
                filtercallband(nr, 1) = "***"
                updaterafiltercallband()
                lescallband()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks all 15 band boxes. CheckBox61 is left unchanged, as it is in Button28.
    ''' </summary>
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        CheckBox46.Checked = True
        CheckBox47.Checked = True
        CheckBox48.Checked = True
        CheckBox49.Checked = True
        CheckBox50.Checked = True
        CheckBox51.Checked = True
        CheckBox52.Checked = True
        CheckBox53.Checked = True
        CheckBox54.Checked = True
        CheckBox55.Checked = True
        CheckBox56.Checked = True
        CheckBox57.Checked = True
        CheckBox58.Checked = True
        CheckBox59.Checked = True
        CheckBox60.Checked = True
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        CheckBox46.Checked = False
        CheckBox47.Checked = False
        CheckBox48.Checked = False
        CheckBox49.Checked = False
        CheckBox50.Checked = False
        CheckBox51.Checked = False
        CheckBox52.Checked = False
        CheckBox53.Checked = False
        CheckBox54.Checked = False
        CheckBox55.Checked = False
        CheckBox56.Checked = False
        CheckBox57.Checked = False
        CheckBox58.Checked = False
        CheckBox59.Checked = False
        CheckBox60.Checked = False
    End Sub

    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged

    End Sub

    Private Sub TextBox29_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox29.KeyDown
        ' spara clears TextBox29 itself on success. Clearing it here also empties the box when
        ' spara's error handler returned early.
        If e.KeyValue = Keys.Enter And TextBox29.Text <> "" Then
            spara()
            TextBox29.Text = ""
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Polled on each tick, so Button26 is enabled only while a call is typed.
        If TextBox29.Text = "" Then
            Button26.Enabled = False
        Else
            Button26.Enabled = True
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    Private Sub DateTimePicker1_Click(sender As Object, e As EventArgs) Handles DateTimePicker1.Click
    End Sub

    Private Sub DateTimePicker1_ContextMenuChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ContextMenuChanged
    End Sub

    Private Sub DateTimePicker1_MouseClick(sender As Object, e As MouseEventArgs) Handles DateTimePicker1.MouseClick
    End Sub

    Private Sub DateTimePicker1_MouseDown(sender As Object, e As MouseEventArgs) Handles DateTimePicker1.MouseDown
    End Sub

    Private Sub TextBox30_TextChanged(sender As Object, e As EventArgs) Handles TextBox30.TextChanged

    End Sub

    ''' <summary>
    ''' A double-click clears the first note field, which is saved as column 17.
    ''' </summary>
    Private Sub TextBox30_DoubleClick(sender As Object, e As EventArgs) Handles TextBox30.DoubleClick
        TextBox30.Text = ""
    End Sub


End Class
