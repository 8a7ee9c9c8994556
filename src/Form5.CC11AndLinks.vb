' Extends Form5 with helpers that share module-level arrays: CC11_filter splits a caret-delimited
' record into CC11, ferger fills the ferg colour table, and sparafillankar and lesfillankar keep
' the lankar link table in sync with lankar.ini under path1. Menu items open lankar(20) to
' lankar(22) with Process.Start, so those slots only hold file values after lesfillankar has run.
' Right-clicking Button27 to Button34 renames Button3 to Button10 and saves the result through
' sparasnabbval. Double-clicking a DataGridView9 row blocks its call, and Dispose releases the
' designer components.
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System
Imports Microsoft.Win32
Imports Microsoft.VisualBasic


Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drops the first five characters, then stores each caret-separated field in CC11 starting at
    ''' index 1, so a record with n carets gives n+1 entries. For example, "XXXXXA^^B" becomes
    ''' "A^^B", which gives CC11(1)="A", CC11(2)="" and CC11(3)="B".
    ''' </summary>
    Public Sub CC11_filter(ByVal rad)
        Dim b, c As Integer

        rad = Mid(rad, 6)
        Do
            c = InStr(rad, "^")
            If c > 0 Then
                ' A caret at the start means an empty field, so an empty string is stored and only
                ' the caret is removed.
                If c = 1 Then
                    rad = Mid(rad, c + 1)
                    b = b + 1
                    CC11(b) = ""
                Else
                    b = b + 1
                    CC11(b) = Mid(rad, 1, c - 1)
                    rad = Mid(rad, c + 1)
                End If
            Else
                ' The text after the last caret becomes the final field, and it is empty when the
                ' record ends with a caret.
                b = b + 1
                CC11(b) = rad
                Exit Do

            End If
        Loop

    End Sub

    ''' <summary>
    ''' Right-click only: the prompted text becomes the caption of Button3, and sparasnabbval
    ''' persists it. Button28 to Button34 do the same for Button4 to Button10 in order.
    ''' </summary>
    Private Sub Button27_MouseDown(sender As Object, e As MouseEventArgs) Handles Button27.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            ' In Visual Basic an empty string equals Nothing, so both Cancel and a blank entry
            ' leave the caption and the saved settings unchanged.
            If skriv = Nothing Then Exit Sub
            Button3.Text = skriv
            sparasnabbval()


        End If
    End Sub
    Private Sub Button28_MouseDown(sender As Object, e As MouseEventArgs) Handles Button28.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button4.Text = skriv
            sparasnabbval()

        End If
    End Sub

    Private Sub Button29_MouseDown(sender As Object, e As MouseEventArgs) Handles Button29.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button5.Text = skriv
            sparasnabbval()

        End If
    End Sub

    Private Sub Button30_MouseDown(sender As Object, e As MouseEventArgs) Handles Button30.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button6.Text = skriv
            sparasnabbval()

        End If
    End Sub

    Private Sub Button31_MouseDown(sender As Object, e As MouseEventArgs) Handles Button31.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button7.Text = skriv
            sparasnabbval()


        End If
    End Sub

    Private Sub Button32_MouseDown(sender As Object, e As MouseEventArgs) Handles Button32.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button8.Text = skriv
            sparasnabbval()


        End If
    End Sub

    Private Sub Button33_MouseDown(sender As Object, e As MouseEventArgs) Handles Button33.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button9.Text = skriv
            sparasnabbval()

        End If
    End Sub

    Private Sub Button34_MouseDown(sender As Object, e As MouseEventArgs) Handles Button34.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim skriv As String
            skriv = InputBox("Skriv in kortkomando", "")
            If skriv = Nothing Then Exit Sub
            Button10.Text = skriv
            sparasnabbval()


        End If

    End Sub
    Private Sub Button20_Click_4(sender As Object, e As EventArgs)
    End Sub

    Private Sub DataGridView13_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView13.CellContentClick

    End Sub


    ''' <summary>
    ''' Hides the button after a single click and does nothing else.
    ''' </summary>
    Private Sub Button20_Click_5(sender As Object, e As EventArgs) Handles Button20.Click
        Button20.Visible = False

    End Sub

    ''' <summary>
    ''' Fills ferg(1) to ferg(20) and leaves index 0 unset. Some colours appear twice: AliceBlue at
    ''' 9 and 11, AntiqueWhite at 7 and 14, and Bisque at 13 and 19.
    ''' </summary>
    Public Sub ferger()
        ferg(1) = Color.Aqua
        ferg(2) = Color.MediumAquamarine
        ferg(3) = Color.LightBlue
        ferg(4) = Color.LightPink
        ferg(5) = Color.Yellow
        ferg(6) = Color.YellowGreen
        ferg(7) = Color.AntiqueWhite
        ferg(8) = Color.DarkOrange
        ferg(9) = Color.AliceBlue
        ferg(10) = Color.MediumTurquoise
        ferg(11) = Color.AliceBlue
        ferg(12) = Color.LightSteelBlue
        ferg(13) = Color.Bisque
        ferg(14) = Color.AntiqueWhite
        ferg(15) = Color.GreenYellow
        ferg(16) = Color.LightGoldenrodYellow
        ferg(17) = Color.Aquamarine
        ferg(18) = Color.Chocolate
        ferg(19) = Color.Bisque
        ferg(20) = Color.MediumSpringGreen

    End Sub

    Private Sub ClublogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClublogToolStripMenuItem.Click
        ' Slot 20 of the link table, which lesfillankar loads from lankar.ini.
        Process.Start(lankar(20))
    End Sub
    ''' <summary>
    ''' Writes only when lankar.ini does not exist yet, so an existing file is never overwritten and
    ''' later edits to it survive. The current contents of lankar(1) to lankar(50) become its
    ''' initial values.
    ''' </summary>
    Public Sub sparafillankar()
        Try
            If System.IO.File.Exists(path1 & "lankar.ini") Then
                Exit Sub
            End If
            Dim ini As IniFile
            Dim num As Integer
            ini = New IniFile(path1 & "lankar.ini")
            num = 1
            ' Keys 1 to 50 in section "Lankar" match the slots that lesfillankar reads back.
            Do Until num > 50

                Call ini.WriteString("Lankar", num, lankar(num))
                num = num + 1
            Loop

        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Replaces lankar(1) to lankar(50) with the values from the ini file when the file exists.
    ''' Without the file, the in-memory links stay as they are.
    ''' </summary>
    Public Sub lesfillankar()
        Dim ini As IniFile, num As Integer
        Try
            ini = New IniFile(path1 & "lankar.ini")
            If My.Computer.FileSystem.FileExists(path1 & "lankar.ini") Then
                num = 1
                Do Until num > 50
                    ' If a key is missing, the default 0 is passed to GetString.
                    lankar(num) = ini.GetString("Lankar", num, 0)
                    num = num + 1
                Loop
            End If

        Catch

        End Try
    End Sub

    Private Sub ClustermDownloadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClustermDownloadToolStripMenuItem.Click
        ' Slot 21 of the link table.
        Process.Start(lankar(21))
    End Sub

    Private Sub DataGridView9_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView9.MouseClick

    End Sub

    Private Sub DataGridView9_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView9.MouseDown

    End Sub

    Private Sub ClublogLiveStreamToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClublogLiveStreamToolStripMenuItem.Click
        ' Slot 22 of the link table.
        Process.Start(lankar(22))


    End Sub

    Private Sub SmsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SmsToolStripMenuItem.Click
        Sms.Show()
    End Sub

    Private Sub Button21_Click_2(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to DataGridView9.DoubleClick.
    ''' </summary>
    Private Sub DataGridView11_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView9.DoubleClick
        Dim frekvens, skriv, dxcall As String, rad As Integer, svar As Integer
        If DataGridView9.CurrentRow Is Nothing Then Exit Sub
        rad = DataGridView9.CurrentRow.Index
        skriv = Trim(DataGridView9.Rows(rad).Cells(0).Value)
        If skriv = Nothing Then Exit Sub
        ' Fixed columns: characters 25 to 34 are the call and 15 to 24 the frequency, stored as
        ' "call;frequency".
        dxcall = Trim(Mid(skriv, 25, 10))
        frekvens = Trim(Mid(skriv, 15, 10))
        ' The call shown in the prompt is the one that will be saved.
        svar = MsgBox("Blokera call mode  " & dxcall, MsgBoxStyle.OkCancel)
        ' Cancel blocks nothing.
        If svar = MsgBoxResult.Ok Then
            sparablockfilter(dxcall + ";" + frekvens)
            ' Overwrites the row text with dashes so the blocked entry is visibly cleared in the
            ' grid.
            DataGridView9.Rows(rad).Cells(0).Value = "---------------------------------------------------------------------"
            ' Reloads the block filter so the new entry takes effect right after it is saved.
            lesblockfilter()

        End If

    End Sub

    Private Sub DataGridView9_Click(sender As Object, e As EventArgs) Handles DataGridView9.Click

    End Sub

    Private Sub RotorstyrningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RotorstyrningToolStripMenuItem.Click
        Rotorstyrning.Show()

    End Sub

    Private Sub Button21_Click_3(sender As Object, e As EventArgs)

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is always disposed, even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
