' Sorts an incoming text line into one of sixteen numeric ranges and, when that range's band flag
' is on, shows it in Form5's grid and list and may send mail through Form5. kollafilter first
' checks the first two characters of dx and tippsare against smprefix, which decides the
' highlighting and which mail routine applies. It then tests fr against the ranges from the
' highest values down and handles at most one of them. The ranges do not overlap, so the test
' order only decides which band flag is read. Every call ends by trimming Form5.ListBox5, whether
' or not anything was added.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters are untyped, so they arrive as Object; fq is read as a number, txt is the
    ''' text shown and mailed, and dx and tippsare are used only for their first two characters.
    ''' </summary>
    Sub kollafilter(fq, txt, dx, tippsare)
        Dim fr, x0, m, xx As Integer

        ' x0 holds the mail mode: 0 when no prefix matched, 1 when one matched while smtp(12) is
        ' True, 2 when one matched while smtp(12) is False; xx is 1 after any match and only
        ' drives the cell colours.
        x0 = 0
        xx = 0

        ' Val reads the leading numeric part of fq, and storing it in an Integer rounds away any
        ' fraction; text with no leading number gives 0, which lies in no range, so nothing is
        ' shown or mailed. Example: "14074" gives 14074.
        fr = Val(fq)
        'kolla prefix
        m = 1
        ' The scan starts at index 1, so smprefix(0) is never compared, and it does not stop at
        ' the first hit; later matches only set the same values again. Being Do...Loop Until, the
        ' body runs once before the bound is tested.
        Do
            ' A match on either dx or tippsare counts; Mid returns the whole string when it is
            ' shorter than two characters.
            If Mid(dx, 1, 2) = smprefix(m) Or smprefix(m) = Mid(tippsare, 1, 2) Then
                If smtp(12) = True Then x0 = 1
                If smtp(12) = False Then x0 = 2
                xx = 1
            End If
            m = m + 1
        Loop Until m > UBound(smprefix)

        ' The ranges are tested from the largest values down and never overlap, so at most one
        ' branch runs. A value inside a range whose band flag is False falls through every later
        ' test and reaches the trim at jj. Example: fr = 14074 fails the first ten tests and is
        ' handled by the 13999 to 14351 branch only if band(10) is True.
        If fr >= 9900000 And fr <= 11000000 And band(16) = True Then

            ' Every branch calls rotate8 before writing txt into row 0 of DataGridView8; keep that
            ' order when adding or changing a range.
            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            ' Highlighting depends only on the prefix match, not on the mail settings, so a
            ' matched line is coloured even when no mail goes out.
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            Form5.ListBox5.Items.Add(txt)
            ' Mail rules, traced: x0 = 1 sends sendmailbandsm even when smtp(8) is False; x0 = 0
            ' sends sendmailband only when smtp(8) is True; x0 = 2 sends sendmailbandsm only when
            ' smtp(8) is True. x0 has one value, so at most one of these three lines fires.
            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            ' The jump skips the remaining range tests and goes to the trim, which every call must
            ' still reach.
            GoTo jj
        End If

        ' Same handling as the first branch; band(16) gates the top range, and band(1) through
        ' band(15) gate the remaining ranges in descending order.
        If fr >= 1239000 And fr <= 1301000 And band(1) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If
            Form5.ListBox5.Items.Add(txt)

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        ' Here txt is added to ListBox5 before the colours are set, unlike the first two branches;
        ' the order does not change the result.
        If fr >= 431999 And fr <= 439000 And band(2) = True Then

            Form5.rotate8()

            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 143999 And fr <= 146000 And band(3) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 69900 And fr <= 70500 And band(4) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 49999 And fr <= 52000 And band(5) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 27999 And fr <= 29701 And band(6) = True Then

            Form5.rotate8()

            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        ' Some ranges are narrow: both ends are inclusive, so 24889 to 24991 accepts 103 values,
        ' and 24992 falls through to the lower tests.
        If fr >= 24889 And fr <= 24991 And band(7) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt

            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 20999 And fr <= 21451 And band(8) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 18067 And fr <= 18169 And band(9) = True Then

            Form5.rotate8()

            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 13999 And fr <= 14351 And band(10) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 10099 And fr <= 10151 And band(11) = True Then

            Form5.rotate8()

            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 6999 And fr <= 7201 And band(12) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 5249 And fr <= 5451 And band(13) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        If fr >= 3499 And fr <= 3801 And band(14) = True Then

            Form5.rotate8()

            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If

        ' This is the lowest range; values below 1809, or in the gaps between ranges such as 2001
        ' to 3498, match nothing and are neither shown nor mailed.
        If fr >= 1809 And fr <= 2000 And band(15) = True Then

            Form5.rotate8()
            Form5.DataGridView8.Rows(0).Cells(0).Value = txt
            Form5.ListBox5.Items.Add(txt)
            If xx = 1 Then
                Form5.DataGridView8.Rows(0).Cells(0).Style.ForeColor = Color.Red
                Form5.DataGridView8.Rows(0).Cells(0).Style.BackColor = Color.DarkBlue
            End If

            If x0 = 1 Then Form5.sendmailbandsm(txt, fr)
            If smtp(8) = True And x0 = 0 Then Form5.sendmailband(txt, fr)
            If smtp(8) = True And x0 = 2 Then Form5.sendmailbandsm(txt, fr)
            GoTo jj
        End If
' Every path through the method reaches this label, whether a branch ran or not.
jj:

        ' Removes the oldest entry at index 0 until fewer than 18 remain, so the list keeps at
        ' most 17 items. With 18 items after an add, one is removed; with 17 or fewer, the body
        ' never runs. Entries added by other code are trimmed the same way.
        Do Until Form5.ListBox5.Items.Count < 18
            Form5.ListBox5.Items.RemoveAt(0)

        Loop
    End Sub

End Class
