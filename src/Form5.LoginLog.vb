' Keeps a per-callsign login count and last-login time, and writes login events to text files
' under path1's loginlogg folder. The table lives in loginstat, with loginstatnr as the last used
' row. lesloginstat loads the table from loginstat.txt. loggalogin updates it on each login, then
' rewrites the whole file with sparaloginstat and appends the event to the daily log with
' sparalogin. The other writers append callsign-and-time lines to fixed files.
Imports System.IO.Ports
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Net.Sockets
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows start at 1. Column 1 holds the callsign, column 2 the count and column 3 the last login
    ''' time. A callsign already in the table gets its count raised and its time reset, and the jump
    ''' skips adding a new row.
    ''' </summary>
    Sub loggalogin(ByVal logincall)
        Try
            Dim n As Integer


            For n = 1 To loginstatnr

                If loginstat(n, 1) = logincall Then
                    ' CDbl turns the count back into a number, since counts loaded from the file
                    ' are text. For example, "4" becomes 5.
                    loginstat(n, 2) = CDbl(loginstat(n, 2)) + 1
                    loginstat(n, 3) = Date.Now
                    GoTo visat
                End If

            Next
            ' If no row matched, a new row is added with count 1.
            loginstatnr = loginstatnr + 1
            loginstat(loginstatnr, 1) = logincall
            loginstat(loginstatnr, 2) = 1
            loginstat(loginstatnr, 3) = Date.Now
visat:

            sparaloginstat()
            sparalogin(logincall)
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' If the file cannot be opened, the catch creates the loginlogg folder, so later saves can
    ''' write there.
    ''' </summary>
    Sub lesloginstat()
        Dim sr1 As StreamReader
        Dim s1s As String
        Dim r As Integer
        Dim filnamn As String


        Try

            filnamn = path1 & "loginlogg\loginstat.txt"
            ' Resetting the counter makes the file replace the table rather than add to it.
            loginstatnr = 0
            sr1 = New StreamReader(filnamn)
            s1s = sr1.ReadLine
            Do Until s1s Is Nothing
                loginstatnr = loginstatnr + 1
                ' Each line is split at its first two commas into callsign, count and time. For
                ' example, "SM0ABC,3,x" gives the callsign "SM0ABC", the count "3" and the time
                ' "x".
                r = InStr(s1s, ",")
                ' A line with no comma still uses up a row, but none of that row's fields are
                ' assigned.
                If r > 0 Then
                    loginstat(loginstatnr, 1) = Mid(s1s, 1, r - 1)
                    s1s = Mid(s1s, r + 1)
                    r = InStr(s1s, ",")
                    If r > 0 Then
                        loginstat(loginstatnr, 2) = Mid(s1s, 1, r - 1)
                        s1s = Mid(s1s, r + 1)
                    Else
                        ' A line with only two fields leaves column 3 unassigned.
                        loginstat(loginstatnr, 2) = s1s
                        GoTo nastarad
                    End If
                    loginstat(loginstatnr, 3) = s1s
nastarad:
                End If
                s1s = sr1.ReadLine
            Loop
            sr1.Close()
        Catch
            If Not Directory.Exists(path1 & "loginlogg\") Then
                Directory.CreateDirectory(path1 & "loginlogg\")
            End If
        End Try
    End Sub


    Sub sparaloginstat()
        Try
            Dim sw1 As StreamWriter
            Dim filnamn As String
            Dim n As Integer
            filnamn = path1 & "loginlogg\loginstat.txt"
            ' The file is rewritten from scratch, one line per row.
            sw1 = New StreamWriter(filnamn)
            For n = 1 To loginstatnr
                ' A row with an empty time is written with only two fields, which matches what
                ' lesloginstat accepts.
                If loginstat(n, 3) <> "" Then
                    sw1.WriteLine(loginstat(n, 1) & "," & loginstat(n, 2) & "," & loginstat(n, 3))
                Else
                    sw1.WriteLine(loginstat(n, 1) & "," & loginstat(n, 2))
                End If

            Next
            sw1.Close()
        Catch
            MsgBox("Fel spara stat")
        End Try
    End Sub

    Sub sparalogin(cal)
        Try
            Dim datum As DateTime
            Dim sw1 As StreamWriter
            Dim filnamn As String
            datum = Date.Now.Date
            ' One file per day, named from the date as year-month-day whatever the culture.
            ' Appending adds every login of that day to the same file.
            filnamn = path1 & "loginlogg\logdat\" & datum.ToString("yyyy-MM-dd") & ".txt"
            sw1 = New StreamWriter(filnamn, True)
            sw1.WriteLine(cal & "," & Date.Now)
            sw1.Close()
        Catch
            ' A write fails if the logdat folder is missing; the catch creates it, so the next
            ' login's write can succeed.
            If Not Directory.Exists(path1 & "loginlogg\logdat\") Then
                Directory.CreateDirectory(path1 & "loginlogg\logdat\")
            End If
        End Try
    End Sub

    Sub sparalognode(cal)
        Try
            Dim sw1 As StreamWriter
            Dim filnamn As String
            filnamn = path1 & "loginlogg\lognode\nodelog.txt"
            sw1 = New StreamWriter(filnamn, True)
            sw1.WriteLine(cal & "," & Date.Now)
            sw1.Close()
        Catch
            If Not Directory.Exists(path1 & "loginlogg\lognode\") Then
                Directory.CreateDirectory(path1 & "loginlogg\lognode\")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Errors here are ignored, and no folder is created.
    ''' </summary>
    Sub sparalogegennod(cal)
        Try
            Dim sw1 As StreamWriter
            Dim filnamn As String
            filnamn = path1 & "loginlogg\log_spot_egennod.txt"
            sw1 = New StreamWriter(filnamn, True)
            sw1.WriteLine(cal & "," & Date.Now)
            sw1.Close()
        Catch
        End Try
    End Sub


    Private Sub PskreporterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PskreporterToolStripMenuItem.Click
        ' The link is taken from lankar and opened by the shell.
        System.Diagnostics.Process.Start(lankar(18))
    End Sub

    Private Sub WsprnetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WsprnetToolStripMenuItem.Click
        System.Diagnostics.Process.Start(lankar(19))
    End Sub

End Class
