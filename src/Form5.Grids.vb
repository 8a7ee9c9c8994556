' Lays out thirteen DataGridView panes from the shared settings array installningardxcluster and
' keeps each one as a fixed-size scrolling log by moving cell contents between rows instead of
' adding rows. Settings slot 2 sets the terminal row count, slot 3 the cell borders, slot 4 the
' font size, slot 17 the font name and slot 21 bold for the terminal. formupdate builds the
' columns and rows and must run before any rotate method, because those methods index cells by
' position; it then calls uppdaterafont, rotate and rotate2 itself. rotate shifts DataGridView1
' up, while rotate2 to rotate13 shift their grid down and leave row 0 for new content. Closing the
' form can send a LEAVE line, closes the socket and ends the process.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every step sits in one Try with an empty Catch, so an exception at any point ends setup
    ''' there with no message, and the grids after that point keep no columns or rows.
    ''' </summary>
    Sub formupdate()
        Try
            Dim terminalrader As Integer
            Dim tot As Integer
            ' Fixed row count for every grid except the terminal, whose row count comes from the
            ' settings. DataGridView8 and DataGridView9 get the terminal's count on top.
            tot = 50

            ' Header colours set on the column header style only show once
            ' EnableHeadersVisualStyles is False, and only DataGridView1 turns it off, so only
            ' DataGridView1's header gets the yellow background.
            DataGridView1.EnableHeadersVisualStyles = False
            ' Columns.Add takes a name and then a header text, so every column in every grid is
            ' named after the form's caption. Cells are therefore always reached by column index,
            ' never by name.
            DataGridView1.Columns.Add(Text, "Terminal")
            DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            DataGridView1.Columns(0).Width = 900
            ' Val returns 0 for empty or non-numeric text, so a setting of "12", "" or "abc"
            ' becomes 20 rows, while "35" stays 35. The clamped value is written back into the
            ' shared settings array.
            If Val(installningardxcluster(2)) < 20 Then
                installningardxcluster(2) = 20
            End If
            ' Only the exact text "True" gives single borders; any other value, including "true"
            ' or empty, gives no borders. Each grid below repeats this test.
            If installningardxcluster(3) = "True" Then
                DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If
            terminalrader = Val(installningardxcluster(2))
            ' Adds terminalrader empty rows at once. The terminal is a fixed-size ring of rows that
            ' rotate scrolls, not a growing list.
            DataGridView1.Rows.Add(terminalrader)
            ' Scrolls so the last row is in view. rotate moves lines toward row 0, so the last row
            ' is where the newest terminal line ends up.
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1

            DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            DataGridView2.Columns.Add(Text, "Tid")
            DataGridView2.Columns.Add(Text, "Call")
            DataGridView2.Columns.Add(Text, "Frekvens")
            DataGridView2.Columns.Add(Text, "Medelande")
            DataGridView2.Columns.Add(Text, "From")
            DataGridView2.Columns.Add(Text, "Loc")
            DataGridView2.ColumnHeadersHeight = 30
            If installningardxcluster(3) = "True" Then
                DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If
            ' DataGridView2 needs its six columns before rotate2 runs, because rotate2 writes
            ' cells 0 to 5 of each row; with fewer columns its first row throws and nothing is
            ' shifted.
            DataGridView2.Rows.Add(tot)
            DataGridView2.Columns(0).Width = 100
            DataGridView2.Columns(1).Width = 180
            DataGridView2.Columns(2).Width = 180
            DataGridView2.Columns(3).Width = 850
            DataGridView2.Columns(4).Width = 180
            DataGridView2.Columns(5).Width = 180
            DataGridView2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            DataGridView3.Columns.Add(Text, "Ann")
            DataGridView3.Columns(0).Width = 900
            DataGridView3.Rows.Add(tot)
            DataGridView3.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView3.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView3.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView3.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView4.Columns.Add(Text, "Spot")
            DataGridView4.Columns(0).Width = 900
            DataGridView4.Rows.Add(tot)
            DataGridView4.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView4.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView4.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView4.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView5.Columns.Add(Text, "Spot")
            DataGridView5.Columns(0).Width = 900
            DataGridView5.Rows.Add(tot)
            DataGridView5.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView5.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView5.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView5.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView10.Columns.Add(Text, "Spot")
            DataGridView10.Columns(0).Width = 900
            DataGridView10.Rows.Add(tot)
            DataGridView10.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView10.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView10.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView10.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView12.Columns.Add(Text, "Spot")
            DataGridView12.Columns(0).Width = 900
            DataGridView12.Rows.Add(tot)
            DataGridView12.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView12.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView12.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView12.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView6.Columns.Add(Text, "Tid")
            DataGridView6.Columns.Add(Text, "Call")
            DataGridView6.Columns.Add(Text, "Login/Ut")
            DataGridView6.Columns(0).Width = 250
            DataGridView6.Columns(1).Width = 200
            DataGridView6.Columns(2).Width = 250
            DataGridView6.Rows.Add(tot)
            DataGridView6.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView6.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView6.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If


            DataGridView7.Columns.Add(Text, "Wcy")
            DataGridView7.Columns(0).Width = 900
            DataGridView7.Rows.Add(tot)
            DataGridView7.RowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            DataGridView7.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView7.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView7.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView8.Columns.Add(Text, "Bandfilter")
            DataGridView8.Columns(0).Width = 900
            DataGridView8.Rows.Add(tot)
            DataGridView8.RowsDefaultCellStyle.BackColor = Color.LightCyan
            DataGridView8.RowsDefaultCellStyle.ForeColor = Color.Black
            DataGridView8.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView8.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView8.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If
            ' These rows come after the tot rows, so with the minimum terminal setting
            ' DataGridView8 ends with 50 + 20 = 70 rows. DataGridView9 gets the same total below.
            DataGridView8.Rows.Add(terminalrader)
            DataGridView9.Columns.Add(Text, "Callfilter")
            DataGridView9.Columns(0).Width = 900
            DataGridView9.Rows.Add(tot)
            DataGridView9.RowsDefaultCellStyle.BackColor = Color.LightCyan
            DataGridView9.RowsDefaultCellStyle.ForeColor = Color.Black
            DataGridView9.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView9.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView9.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If
            DataGridView9.Rows.Add(terminalrader)

            DataGridView11.Columns.Add(Text, "Digital Spot")
            DataGridView11.Columns(0).Width = 900
            DataGridView11.Rows.Add(tot)
            DataGridView11.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView11.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView11.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView11.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If

            DataGridView13.Columns.Add(Text, "Gridfilter")
            DataGridView13.Columns(0).Width = 900
            DataGridView13.Rows.Add(tot)
            DataGridView13.RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            DataGridView13.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            If installningardxcluster(3) = "True" Then
                DataGridView13.CellBorderStyle = DataGridViewCellBorderStyle.Single
            Else
                DataGridView13.CellBorderStyle = DataGridViewCellBorderStyle.None
            End If
            ' Fonts are set only after every grid exists. uppdaterafont does not touch
            ' DataGridView3 or DataGridView13, so those two keep their default font.
            uppdaterafont()

            ' The first rotate2 call on the still empty grid paints the alternating row colours,
            ' so the stripes appear before any data arrives.
            rotate()
            rotate2()
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' Builds a new Font for each control from the font name and size in the settings. A size that
    ''' cannot be converted to a number throws at the first control, and the empty Catch leaves that
    ''' control and all later ones with their old fonts.
    ''' </summary>
    Sub uppdaterafont()
        Try
            Dim txt As String
            txt = installningardxcluster(17)
            ' An empty font name falls back to "courier new". The size still comes from slot 4, so
            ' a size of "10" gives every listed grid and both list boxes a 10-point font.
            If txt = "" Then
                txt = "courier new"
            End If
            With DataGridView1
                ' Slot 21 is compared with the Boolean True, so the stored setting must convert to
                ' True for the terminal to turn bold. No other grid can be bold.
                If installningardxcluster(21) = True Then
                    .Font = New Font(txt, installningardxcluster(4), FontStyle.Bold)
                Else
                    .Font = New Font(txt, installningardxcluster(4))
                End If
            End With
            With DataGridView2
                .Font = New Font(txt, installningardxcluster(4))
            End With

            With DataGridView4
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView5
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView6
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView7
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView8
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView9
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView10
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView11
                .Font = New Font(txt, installningardxcluster(4))
            End With
            With DataGridView12
                .Font = New Font(txt, installningardxcluster(4))
            End With
            ListBox1.Font = New Font(txt, installningardxcluster(4))
            ListBox2.Font = New Font(txt, installningardxcluster(4))

            ' The tab headers use the chosen font name but a fixed 14-point bold size, whatever
            ' size the settings hold.
            With TabControl1
                .Font = New Font(txt, 14, FontStyle.Bold)
            End With
            ' ListBox4 and ListBox5 are shown or hidden by a checkbox on Form11, read through its
            ' default instance, each time fonts are refreshed.
            If Form11.CheckBox28.Checked = True Then
                ListBox4.Visible = True
                ListBox5.Visible = True
            Else
                ListBox4.Visible = False
                ListBox5.Visible = False
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Shifts the terminal up by one row. Each row takes the text and both colours of the row below
    ''' it, so the top row's content drops off.
    ''' </summary>
    Public Sub rotate()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView1.RowCount - 1
            For index = 0 To ap
                ' The loop runs to the last index, but this test skips it, so the last row is left
                ' as it was. For rows A, B, C the result is B, C, C until the caller overwrites
                ' the last row.
                If index < DataGridView1.RowCount - 1 Then
                    ' Going forward is needed here: row i reads row i + 1 before that row is
                    ' overwritten in the next pass.
                    DataGridView1.Rows(index).Cells(0).Style.BackColor = DataGridView1.Rows(index + 1).Cells(0).Style.BackColor
                    DataGridView1.Rows(index).Cells(0).Style.ForeColor = DataGridView1.Rows(index + 1).Cells(0).Style.ForeColor
                    DataGridView1.Rows(index).Cells(0).Value = DataGridView1.Rows(index + 1).Cells(0).Value
                End If

            Next
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Shifts DataGridView2 down by one row, from the bottom up, so each row reads the row above
    ''' before that row changes. Row 0 keeps its values, so for A, B, C the result is A, A, B.
    ''' </summary>
    Public Sub rotate2()
        Try
            Dim flag As Integer = 0
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView2.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    ' Colours are not copied. They are painted by position, alternating from the
                    ' bottom: the last row is LightSkyBlue, the one above it White, and so on.
                    ' With 50 rows the odd indices are blue and the even ones white; with 51 rows
                    ' it is the other way round. Row 0 keeps whatever colour it had. The stripes
                    ' stay in place while the text moves through them.
                    If flag = 1 Then
                        DataGridView2.Rows(index).Cells(0).Style.BackColor = Color.White
                        DataGridView2.Rows(index).Cells(1).Style.BackColor = Color.White
                        DataGridView2.Rows(index).Cells(2).Style.BackColor = Color.White
                        DataGridView2.Rows(index).Cells(3).Style.BackColor = Color.White
                        DataGridView2.Rows(index).Cells(4).Style.BackColor = Color.White
                        DataGridView2.Rows(index).Cells(5).Style.BackColor = Color.White
                        flag = 0
                    Else
                        DataGridView2.Rows(index).Cells(0).Style.BackColor = Color.LightSkyBlue
                        DataGridView2.Rows(index).Cells(1).Style.BackColor = Color.LightSkyBlue
                        DataGridView2.Rows(index).Cells(2).Style.BackColor = Color.LightSkyBlue
                        DataGridView2.Rows(index).Cells(3).Style.BackColor = Color.LightSkyBlue
                        DataGridView2.Rows(index).Cells(4).Style.BackColor = Color.LightSkyBlue
                        DataGridView2.Rows(index).Cells(5).Style.BackColor = Color.LightSkyBlue

                        flag = 1
                    End If
                    ' Values are copied after the row's colour is set, one column at a time, for
                    ' all six columns from formupdate.
                    DataGridView2.Rows(index).Cells(0).Value = DataGridView2.Rows(index - 1).Cells(0).Value
                    DataGridView2.Rows(index).Cells(1).Value = DataGridView2.Rows(index - 1).Cells(1).Value
                    DataGridView2.Rows(index).Cells(2).Value = DataGridView2.Rows(index - 1).Cells(2).Value
                    DataGridView2.Rows(index).Cells(3).Value = DataGridView2.Rows(index - 1).Cells(3).Value
                    DataGridView2.Rows(index).Cells(4).Value = DataGridView2.Rows(index - 1).Cells(4).Value
                    DataGridView2.Rows(index).Cells(5).Value = DataGridView2.Rows(index - 1).Cells(5).Value
                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Moves values only, so each cell keeps the colour of its position (the LightSteelBlue row
    ''' default) while the text moves down.
    ''' </summary>
    Public Sub rotate3()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView3.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then
                    DataGridView3.Rows(index).Cells(0).Value = DataGridView3.Rows(index - 1).Cells(0).Value

                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Moves the text together with its back and fore colours, so a line coloured by the caller
    ''' keeps its colour as it moves down. rotate5, rotate10, rotate11 and rotate13 work the same
    ''' way on their own grids.
    ''' </summary>
    Public Sub rotate4()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView4.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView4.Rows(index).Cells(0).Value = DataGridView4.Rows(index - 1).Cells(0).Value
                    DataGridView4.Rows(index).Cells(0).Style.BackColor = DataGridView4.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView4.Rows(index).Cells(0).Style.ForeColor = DataGridView4.Rows(index - 1).Cells(0).Style.ForeColor

                End If
            Next

        Catch
        End Try

    End Sub
    Public Sub rotate5()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView5.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView5.Rows(index).Cells(0).Value = DataGridView5.Rows(index - 1).Cells(0).Value
                    DataGridView5.Rows(index).Cells(0).Style.BackColor = DataGridView5.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView5.Rows(index).Cells(0).Style.ForeColor = DataGridView5.Rows(index - 1).Cells(0).Style.ForeColor

                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Moves all three columns and each cell's back colour down by one row. Fore colours stay with
    ''' the position.
    ''' </summary>
    Public Sub rotate6()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView6.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView6.Rows(index).Cells(0).Value = DataGridView6.Rows(index - 1).Cells(0).Value
                    DataGridView6.Rows(index).Cells(1).Value = DataGridView6.Rows(index - 1).Cells(1).Value
                    DataGridView6.Rows(index).Cells(2).Value = DataGridView6.Rows(index - 1).Cells(2).Value
                    DataGridView6.Rows(index).Cells(0).Style.BackColor = DataGridView6.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView6.Rows(index).Cells(1).Style.BackColor = DataGridView6.Rows(index - 1).Cells(1).Style.BackColor
                    DataGridView6.Rows(index).Cells(2).Style.BackColor = DataGridView6.Rows(index - 1).Cells(2).Style.BackColor

                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Moves text only; every row keeps the WhiteSmoke row default.
    ''' </summary>
    Public Sub rotate7()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView7.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView7.Rows(index).Cells(0).Value = DataGridView7.Rows(index - 1).Cells(0).Value

                End If
            Next

        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Moves text only, and shows Button16 on each pass of the loop. So a call on a grid with at
    ''' least two rows always leaves Button16 visible, and nothing here hides it again.
    ''' </summary>
    Public Sub rotate8()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView8.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then
                    DataGridView8.Rows(index).Cells(0).Value = DataGridView8.Rows(index - 1).Cells(0).Value

                    ' Sits inside the loop, so the button is set visible once for each row from
                    ' the last index down to 1.
                    Button16.Visible = True

                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Moves text and both colours down, but only out of rows whose text is not an empty string. A
    ''' row under an empty row keeps its own content: for A, "", C the result is A, A, C.
    ''' </summary>
    Public Sub rotate9()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView9.RowCount - 1
            For index = ap To 0 Step -1
                ' VB's And evaluates both sides, so when index is 0, Rows(index - 1) is still read
                ' and throws. The empty Catch absorbs it, and since index 0 is the last pass of
                ' the loop, every shift before it has already been made.
                If index > 0 And DataGridView9.Rows(index - 1).Cells(0).Value <> "" Then

                    DataGridView9.Rows(index).Cells(0).Value = DataGridView9.Rows(index - 1).Cells(0).Value
                    DataGridView9.Rows(index).Cells(0).Style.BackColor = DataGridView9.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView9.Rows(index).Cells(0).Style.ForeColor = DataGridView9.Rows(index - 1).Cells(0).Style.ForeColor

                End If
            Next

        Catch
        End Try

    End Sub
    Public Sub rotate10()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView10.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView10.Rows(index).Cells(0).Value = DataGridView10.Rows(index - 1).Cells(0).Value
                    DataGridView10.Rows(index).Cells(0).Style.BackColor = DataGridView10.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView10.Rows(index).Cells(0).Style.ForeColor = DataGridView10.Rows(index - 1).Cells(0).Style.ForeColor

                End If
            Next

        Catch
        End Try

    End Sub
    Public Sub rotate11()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView11.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView11.Rows(index).Cells(0).Value = DataGridView11.Rows(index - 1).Cells(0).Value
                    DataGridView11.Rows(index).Cells(0).Style.BackColor = DataGridView11.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView11.Rows(index).Cells(0).Style.ForeColor = DataGridView11.Rows(index - 1).Cells(0).Style.ForeColor

                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Moves text and back colour only. The fore colour stays with the row position rather than the
    ''' line.
    ''' </summary>
    Public Sub rotate12()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView12.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView12.Rows(index).Cells(0).Value = DataGridView12.Rows(index - 1).Cells(0).Value
                    DataGridView12.Rows(index).Cells(0).Style.BackColor = DataGridView12.Rows(index - 1).Cells(0).Style.BackColor

                End If
            Next

        Catch
        End Try

    End Sub
    Public Sub rotate13()
        Try
            Dim index As Integer
            Dim ap As Integer
            ap = DataGridView13.RowCount - 1
            For index = ap To 0 Step -1
                If index > 0 Then

                    DataGridView13.Rows(index).Cells(0).Value = DataGridView13.Rows(index - 1).Cells(0).Value
                    DataGridView13.Rows(index).Cells(0).Style.BackColor = DataGridView13.Rows(index - 1).Cells(0).Style.BackColor
                    DataGridView13.Rows(index).Cells(0).Style.ForeColor = DataGridView13.Rows(index - 1).Cells(0).Style.ForeColor

                End If
            Next

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' The LEAVE line is sent unless terminalmode is 1, and it goes out before the socket is
    ''' closed.
    ''' </summary>
    Private Sub Form5_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If terminalmode <> 1 Then
            send("LEAVE " & chatgroup)
        End If
        ' Lets queued window messages run before the socket is closed and the process ends.
        Application.DoEvents()
        ' There is no Try here, so if Close throws, the End below is not reached. End
        ' stops the process at once, without running further form closing events.
        clientSocket.Close()


        End
    End Sub

    ''' <summary>
    ''' Shows a message box with the typed character for every KeyPress the form raises, whatever
    ''' the key, not only Enter.
    ''' </summary>
    Private Sub Form5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        MsgBox("enter key pressd " & e.KeyChar)

    End Sub
End Class
