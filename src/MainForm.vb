''' <summary>
''' Builds the main window's two table views, the printer list and the print job list, by filling
''' TitlePanel with header cells and PrinterPanel with one row of PanelText cells per entry, read
''' from shared arrays such as printerlistno and printjobprinter. CurrentList.Text records the
''' active view ('0' printers, '1' jobs), and listvw records whether every row is drawn ('0') or one
''' page at a time. The navigation handlers move the CurrentListFrom/CurrentListTo range, redraw
''' only the rows through the drawnext functions, then refresh the page label through getpageno.
''' listlen, the number of rows that fit in PrinterPanel, and widthadj, the form's width beyond its
''' default, are recomputed on resize and drive page size and column widths. The full draw functions
''' reload data and restart at entry 1, and the paging handlers rely on one of them having run
''' first.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Full redraw of the printer view. It resets the header and detail labels, reloads printer
    ''' data, rebuilds six header cells and the rows for the first range of entries, then updates
    ''' the count text and page label. Every call restarts at entry 1, so resize, refresh, search
    ''' and mode toggles all return the user to the first page.
    ''' </summary>
    Public Function drawprinterlist()
        ' Any runtime error in the body jumps to errorhandler, which logs it and shows a message
        ' instead of letting the exception reach the calling event handler.
        On Error GoTo errorhandler

        ' Fonts are built on each call: bold 9 for the printer and status columns, regular 9 for
        ' data cells, and bold 8 for headers when the form is narrower than its default size.
        Dim labelfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim labelfontstandard As New Font("Sans Serif", 9, FontStyle.Regular)
        Dim labelfontS As New Font("Sans Serif", 8, FontStyle.Bold)

        'Set up network flag
        Dim networkflag As Integer = 0

        'Set labels
        MainLabel.Text = "Print List / Status"
        ' The printer view shows PSEL1 and hides PSEL2, the reverse of what drawprintjobs does.
        PSEL1.Visible = True
        PSEL2.Visible = False
        ' The detail text stays hidden during the rebuild and is shown again only once the count
        ' text at the end has been set.
        MainLabelDetail.Visible = False

        'create titles
        Dim ypos As Integer = 5
        ' Headers all sit on one line, so ypos stays at 5 through the header loop and the first
        ' data row also starts 5 pixels down. Rows are spaced 30 pixels apart (25 cell plus a 5
        ' gap), so listlen = Fix((Height - 5) / 30); a 390-pixel panel gives Fix(385 / 30) = 12
        ' rows.
        Dim xpos As Integer = 5

        'Set number of postings to be displayed
        listlen = Fix(((PrinterPanel.Height - 5) / 30))

        'Retrieve printer list
        getprinterlist()

        'Remove all previous titles
        clearcontrols(TitlePanel)
        ' The data load runs before any cell is built because the loops below read printercount
        ' and the printerlist arrays; the emptied TitlePanel is repainted before the new headers
        ' go in.
        TitlePanel.Refresh()

        'Build titles
        For t = 1 To 6
            'Define object and set general parameters
            Dim titletext As New PanelText("PRT" & t)
            ' Header cells are named PRT1 to PRT6, borderless and 25 high, with the panel's own
            ' back colour so that only their text shows.
            titletext.BorderStyle = BorderStyle.None
            titletext.Height = 25
            titletext.Top = ypos
            titletext.Left = xpos
            titletext.Visible = True
            titletext.BackColor = TitlePanel.BackColor

            'Define specific elements and add to panel array
            Select Case t
                Case 1
                    titletext.Text = "Printer"
                    ' Each column width is a base plus a share of widthadj, and data cells use the
                    ' same pair so rows line up with headers. The six bases total 595 and the
                    ' shares 0.1 + 0.5 + 0.1 + 0.1 + 0.1 + 0.1 sum to 1.0. At widthadj 0 a row
                    ' ends at 5 + 595 + 6 * 5 = 630 pixels, and it grows in step with
                    ' PrinterPanel, whose width is 656 + widthadj, give or take rounding. With
                    ' widthadj 100, Printer is 85 and Destination 295.
                    titletext.Width = 75 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    ' A negative widthadj means the form is narrower than its default, so headers
                    ' switch to the 8-point font to fit the shrunken columns.
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 2
                    titletext.Text = "Destination"
                    titletext.Width = 245 + (widthadj * 0.5)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleLeft
                Case 3
                    titletext.Text = "Jobs"
                    titletext.Width = 50 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 4
                    titletext.Text = "Net"
                    titletext.Width = 50 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 5
                    titletext.Text = "Forms"
                    titletext.Width = 50 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 6
                    titletext.Text = "Status"
                    ' Status has the widest fixed base after Destination; its 0.1 share completes
                    ' the 1.0 total of extra width handed out across the columns.
                    titletext.Width = 125 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
            End Select
            'Add new title to panel array
            TitlePanel.Controls.Add(titletext)

            'Increase top measurements for new title
            xpos = xpos + titletext.Width + 5

        Next

        'Remove all previous list postings
        clearcontrols(PrinterPanel)
        ' PrinterPanel is emptied and repainted before rows are rebuilt, so rows from a longer
        ' previous list do not linger on screen.
        PrinterPanel.Refresh()

        'Set up main listing morphing
        If listvw = "0" Then
            ' When listvw is '0', every entry is drawn in one pass. Any other value draws only the
            ' first page, from 1 to the smaller of listlen and printercount: 25 printers with
            ' listlen 12 give 1 to 12, or 1 to 25 when listvw is '0'. The range is kept in the
            ' CurrentListFrom/To text boxes, which the paging handlers later read and move.
            CurrentListFrom.Text = 1
            CurrentListTo.Text = printercount
        Else
            CurrentListFrom.Text = 1
            If listlen > printercount Then
                CurrentListTo.Text = printercount
            Else
                CurrentListTo.Text = listlen
            End If
        End If


        'Set main listing
        xpos = 5
        ' The loop bounds are converted from the text boxes once, at loop start. With printercount
        ' 0 the range is 1 To 0 and no row is drawn.
        For s As Integer = CurrentListFrom.Text To CurrentListTo.Text

            ' Each row restarts at the left margin, while ypos carries on from the previous row.
            xpos = 5
            'Loop through object for each printer
            For t = 1 To 6
                ' A cell name joins the column number and the entry index padded to three digits,
                ' so column 3 of entry 7 is PRL3007; an index above 999 simply gives a longer
                ' suffix.
                Dim listtext As New PanelText("PRL" & t & Format(s, "000"))
                listtext.BorderStyle = BorderStyle.FixedSingle
                listtext.Height = 25
                listtext.Top = ypos
                listtext.Left = xpos
                listtext.Visible = True

                'Define titles
                Select Case t
                    Case 1
                        ' The printer number's colours encode state. A nonzero printerliststatus
                        ' gives black on coral. An enabled '000' entry gives black on light
                        ' yellow. Any other enabled entry is black on pale green if its number
                        ' appears in newprinterno(1..newprintercount), and blue on light gray if
                        ' not.
                        listtext.Text = printerlistno(s)
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.Cursor = Cursors.Hand 'Set cursor to hand icon

                        If printerliststatus(s) = 0 Then

                            If printerlistno(s) = "000" Then    'This is the network card as tagged by print Maint. software
                                listtext.ForeColor = Color.Black
                                listtext.BackColor = Color.LightYellow
                            Else
                                ' The flag is reset for every row, so a match found for an earlier
                                ' row cannot colour this one. The search stops at the first match,
                                ' and the loop body never runs when newprintercount is 0.
                                networkflag = 0

                                For u = 1 To newprintercount
                                    If newprinterno(u) = printerlistno(s) Then
                                        networkflag = 1
                                        Exit For
                                    End If
                                Next

                                If networkflag = 0 Then
                                    listtext.ForeColor = Color.Blue
                                    listtext.BackColor = Color.LightGray
                                Else
                                    listtext.ForeColor = Color.Black
                                    listtext.BackColor = Color.PaleGreen
                                End If
                            End If
                        Else
                            listtext.ForeColor = Color.Black
                            listtext.BackColor = Color.LightCoral
                        End If


                        listtext.Font = labelfont
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 2
                        ' Destination uses the same width formula as its header and is the only
                        ' left-aligned column in this view.
                        listtext.Text = printerlistdest(s)
                        listtext.Width = 245 + (widthadj * 0.5)
                        listtext.ForeColor = Color.Green
                        listtext.BackColor = Color.LightGray
                        listtext.Font = labelfontstandard
                        listtext.TextAlign = ContentAlignment.MiddleLeft
                    Case 3
                        ' A positive job count is shown on light yellow; zero or a negative value
                        ' shows 'None' on gray.
                        If printerlistjobs(s) > 0 Then
                            listtext.Text = printerlistjobs(s)
                            listtext.BackColor = Color.LightYellow
                        Else
                            listtext.Text = "None"
                            listtext.BackColor = Color.LightGray
                        End If
                        listtext.Width = 50 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfontstandard
                        ' Printer number and job count cells always get the hand cursor, status
                        ' cells only when Disabled, and the Net and Forms cells never do.
                        listtext.Cursor = Cursors.Hand 'Set cursor to hand icon
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 4
                        ' Net and Forms are compared against True and show Yes on light blue or No
                        ' on light gray.
                        If printerlistnet(s) = True Then
                            listtext.Text = "Yes"
                            listtext.BackColor = Color.LightBlue
                        Else
                            listtext.Text = "No"
                            listtext.BackColor = Color.LightGray
                        End If
                        listtext.Width = 50 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfontstandard
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 5
                        If printerlistforms(s) = True Then
                            listtext.Text = "Yes"
                            listtext.BackColor = Color.LightBlue
                        Else
                            listtext.Text = "No"
                            listtext.BackColor = Color.LightGray
                        End If
                        listtext.Width = 50 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfontstandard
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 6
                        ' Status 0 shows Enabled; any other value shows Disabled in coral, the
                        ' same colour column 1 uses for that row.
                        If printerliststatus(s) = 0 Then

                            listtext.Text = "Enabled"
                            listtext.BackColor = Color.PaleGreen
                        Else
                            listtext.Text = "Disabled"
                            listtext.BackColor = Color.LightCoral
                            listtext.Cursor = Cursors.Hand 'Set cursor to hand icon
                        End If

                        listtext.Width = 125 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfont
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                End Select
                'Add new title to panel array
                PrinterPanel.Controls.Add(listtext)

                'Increase top measurements for new title
                xpos = xpos + listtext.Width + 5

            Next t
            ' Cells are 25 high but rows advance by 30, leaving a 5-pixel gap; after 12 rows the
            ' next ypos is 5 + 12 * 30 = 365.
            ypos = ypos + 30

        Next s

        'If the settings setup so that theres no printers then display basic page
        If printercount = 0 Then

            ' With no printers the row loop drew nothing, so ypos is still 5 and this PREMPTY
            ' notice takes the first row position. Its width is 125 plus a fifth of widthadj.
            Dim nopage As New PanelText("PREMPTY")
            nopage.BorderStyle = BorderStyle.FixedSingle
            nopage.Height = 25
            nopage.Top = ypos
            nopage.Left = 5
            nopage.Visible = True
            nopage.Text = "No Printers Found"
            nopage.BackColor = Color.LightCoral
            nopage.Width = 125 + (widthadj * 0.2)
            nopage.ForeColor = Color.Black
            nopage.Font = labelfont
            nopage.TextAlign = ContentAlignment.MiddleCenter
            PrinterPanel.Controls.Add(nopage)
            ypos = ypos + 30

        End If

        'If we're in page listing mode add a spacer
        If listvw = "0" Then
            ' This strip is added only when listvw is '0', the mode in which every row is drawn.
            ' It is 5 pixels tall, sits below the last row and uses the panel's back colour, so it
            ' adds blank space without visible content.
            Dim spacer As New PanelText("SPACER")
            xpos = 5
            spacer.Location = New Point(xpos, ypos)
            spacer.BorderStyle = BorderStyle.None
            spacer.BackColor = PrinterPanel.BackColor
            spacer.Height = 5
            spacer.Text = ""
            PrinterPanel.Controls.Add(spacer)
        End If

        If printercount = 0 Then
            ' The count text uses the singular form only for exactly one printer.
            MainLabelDetail.Text = "No printers found"
        Else
            If printercount = 1 Then
                MainLabelDetail.Text = "1 printer found"
            Else
                MainLabelDetail.Text = printercount & " printers found"
            End If
        End If
        ' Any text in PSEARCH adds the search suffix to the label; this function reads PSEARCH
        ' nowhere else.
        If PSEARCH.Text <> "" Then
            MainLabelDetail.Text = MainLabelDetail.Text & " (with search)"
        End If
        MainLabelDetail.Visible = True
        getpageno()
        ' getpageno has just read the new range and count. Returning here stops a successful run
        ' from falling through into the error handler below.
        Return True

' The handler logs the function name, Err.Number and Err.Description through updatesyslog and
' shows the same details to the user. It still returns True, so callers cannot tell failure from
' success by the result. Cells added before the error stay in the panel.
errorhandler:
    updatesyslog("drawprinterlist", "ERROR " & CStr(Err.Number) & " " & Err.Description)
    MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbCrLf & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
    Return True
    End Function

    ''' <summary>
    ''' Redraws only the PrinterPanel rows for the current CurrentListFrom to CurrentListTo range,
    ''' without reloading data or touching headers, labels or the page label. It relies on
    ''' drawprinterlist having loaded the printer arrays and on the caller having set the range. The
    ''' paging handlers call getpageno afterwards. Unlike drawprinterlist, it adds no spacer strip.
    ''' </summary>
    Public Function drawnextprinterlistpage()
        On Error GoTo errorhandler

        Dim labelfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim labelfontstandard As New Font("Sans Serif", 9, FontStyle.Regular)
        Dim labelfontS As New Font("Sans Serif", 8, FontStyle.Bold)
        ' The fonts and flag match drawprinterlist, and the row code below mirrors that function
        ' cell for cell, so a change to one column's look has to be made in both.
        Dim networkflag As Integer = 0

        'Remove all previous list postings
        clearcontrols(PrinterPanel)
        PrinterPanel.Refresh()
        ' Rows start again at the top of the panel, because this page replaces the previous one
        ' rather than extending it.
        Dim ypos As Integer = 5
        Dim xpos As Integer = 5


        'Set main listing
        For s As Integer = CurrentListFrom.Text To CurrentListTo.Text

            xpos = 5
            'Loop through object for each printer
            For t = 1 To 6
                ' Names follow the same PRL pattern as drawprinterlist; for example, column 1 of
                ' entry 13 on the second page of 12 is PRL1013.
                Dim listtext As New PanelText("PRL" & t & Format(s, "000"))
                listtext.BorderStyle = BorderStyle.FixedSingle
                listtext.Height = 25
                listtext.Top = ypos
                listtext.Left = xpos
                listtext.Visible = True
                'Define titles
                Select Case t
                    Case 1
                        listtext.Text = printerlistno(s)
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.Cursor = Cursors.Hand 'Set cursor to hand icon

                        If printerliststatus(s) = 0 Then

                            If printerlistno(s) = "000" Then    'This is the network card as tagged by print Maint. software
                                listtext.ForeColor = Color.Black
                                listtext.BackColor = Color.LightYellow
                            Else
                                ' The flag is reset for every row here too, so each row's colour
                                ' depends only on its own search.
                                networkflag = 0

                                For u = 1 To newprintercount
                                    If newprinterno(u) = printerlistno(s) Then
                                        networkflag = 1
                                        Exit For
                                    End If
                                Next

                                If networkflag = 0 Then
                                    listtext.ForeColor = Color.Blue
                                    listtext.BackColor = Color.LightGray
                                Else
                                    listtext.ForeColor = Color.Black
                                    listtext.BackColor = Color.PaleGreen
                                End If
                            End If
                        Else
                            listtext.ForeColor = Color.Black
                            listtext.BackColor = Color.LightCoral
                        End If

                        listtext.Font = labelfont
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 2
                        listtext.Text = printerlistdest(s)
                        listtext.Width = 245 + (widthadj * 0.5)
                        listtext.ForeColor = Color.Green
                        listtext.BackColor = Color.LightGray
                        listtext.Font = labelfontstandard
                        listtext.TextAlign = ContentAlignment.MiddleLeft
                    Case 3
                        If printerlistjobs(s) > 0 Then
                            listtext.Text = printerlistjobs(s)
                            listtext.BackColor = Color.LightYellow
                        Else
                            listtext.Text = "None"
                            listtext.BackColor = Color.LightGray
                        End If
                        listtext.Width = 50 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfontstandard
                        listtext.Cursor = Cursors.Hand 'Set cursor to hand icon
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 4
                        If printerlistnet(s) = True Then
                            listtext.Text = "Yes"
                            listtext.BackColor = Color.LightBlue
                        Else
                            listtext.Text = "No"
                            listtext.BackColor = Color.LightGray
                        End If
                        listtext.Width = 50 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfontstandard
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 5
                        If printerlistforms(s) = True Then
                            listtext.Text = "Yes"
                            listtext.BackColor = Color.LightBlue
                        Else
                            listtext.Text = "No"
                            listtext.BackColor = Color.LightGray
                        End If
                        listtext.Width = 50 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfontstandard
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                    Case 6
                        If printerliststatus(s) = 0 Then

                            listtext.Text = "Enabled"
                            listtext.BackColor = Color.PaleGreen
                        Else
                            listtext.Text = "Disabled"
                            listtext.BackColor = Color.LightCoral
                            listtext.Cursor = Cursors.Hand 'Set cursor to hand icon
                        End If

                        listtext.Width = 125 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.Font = labelfont
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                End Select
                'Add new title to panel array
                PrinterPanel.Controls.Add(listtext)

                'Increase top measurements for new title
                xpos = xpos + listtext.Width + 5

            Next t
            ypos = ypos + 30

        Next s

        'If the settings setup so that theres no printers then display basic page
        If printercount = 0 Then

            ' This notice appears only when printercount is 0. The paging handlers in this class
            ' never reach here with an empty list, because each of their range checks fails when
            ' the count is 0 and From is 1.
            Dim nopage As New PanelText("PREMPTY")
            nopage.BorderStyle = BorderStyle.FixedSingle
            nopage.Height = 25
            nopage.Top = ypos
            nopage.Left = 5
            nopage.Visible = True
            nopage.Text = "No Printers Found"
            nopage.BackColor = Color.LightCoral
            nopage.Width = 125 + (widthadj * 0.2)
            nopage.ForeColor = Color.Black
            nopage.Font = labelfont
            nopage.TextAlign = ContentAlignment.MiddleCenter
            PrinterPanel.Controls.Add(nopage)
            ypos = ypos + 30

        End If

        Return True 'End by returning 'true'

' The handler logs and reports errors the same way as drawprinterlist's handler, under this
' function's name, and also returns True.
errorhandler:
    updatesyslog("drawnextprinterlistpage", "ERROR " & CStr(Err.Number) & " " & Err.Description)
    MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbCrLf & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
    Return True
    End Function


    ''' <summary>
    ''' Sets PageLabel to 'Page n of m' for the active view. m is the entry count divided by
    ''' listlen, rounded up, with a minimum of 1; n is derived from the first entry shown.
    ''' </summary>
    Public Function getpageno()
    On Error GoTo errorhandler
        Dim pagecount As Integer = 0
        Dim pageno As Integer = 0

        ' CurrentList.Text picks the count: '0' uses printercount, anything else printerjobcount.
        ' With 25 printers and listlen 12, Fix(2.08) = 2, and since 25 > 24 a third page is added.
        ' A count of 24 stays at 2 pages, and a count of 0 becomes 1, so an empty list reads 'Page
        ' 1 of 1'.
        If CurrentList.Text = "0" Then
            ' If listlen is 0 (a panel less than 35 pixels tall), the division gives infinity or
            ' NaN, and storing it in an Integer raises an error that lands in the handler.
            pagecount = Fix(printercount / listlen)
            If pagecount = 0 Then
                pagecount = 1
            Else
                If printercount > (pagecount * listlen) Then
                    pagecount = pagecount + 1
                End If
            End If
        Else
            pagecount = Fix(printerjobcount / listlen)
            If pagecount = 0 Then
                pagecount = 1
            Else
                If printerjobcount > (pagecount * listlen) Then
                    pagecount = pagecount + 1
                End If
            End If

        End If

        ' Entries 1 and below count as page 1. Otherwise page = Fix(From / listlen) + 1, so From
        ' 13 with listlen 12 gives Fix(1.08) + 1 = 2, and From 25 gives 3. The result is exact
        ' when From is one past a multiple of listlen.
        If CInt(CurrentListFrom.Text) < 2 Then
            pageno = 1
        Else
            pageno = Fix(CInt(CurrentListFrom.Text) / listlen) + 1
        End If

        PageLabel.Text = "Page " & pageno & " of " & pagecount

        Return True 'End by returning 'true'

' The handler logs and reports errors the same way as the draw functions' handlers.
errorhandler:
    updatesyslog("getpageno", "ERROR " & CStr(Err.Number) & " " & Err.Description)
    MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbCrLf & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
    Return True
    End Function

    ''' <summary>
    ''' Full redraw of the print job view, in the same order as drawprinterlist: labels, data load
    ''' through getprinterjobs, seven header cells, rows for the first range, empty notice, optional
    ''' spacer, count text and page label. Column 1 colours depend on whatever printerlistno,
    ''' printerliststatus and printercount hold when this runs.
    ''' </summary>
    Public Function drawprintjobs()
        On Error GoTo errorhandler

        Dim labelfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim labelfontstandard As New Font("Sans Serif", 9, FontStyle.Regular)
        Dim labelfontS As New Font("Sans Serif", 8, FontStyle.Bold)

        'Set up network flag
        Dim networkflag As Integer = 0

        'Set labels
        MainLabel.Text = "Print Job Maintenance"
        ' The job view shows PSEL2 and hides PSEL1, the reverse of the printer view.
        PSEL1.Visible = False
        PSEL2.Visible = True
        MainLabelDetail.Visible = False

        'create titles
        Dim ypos As Integer = 5
        Dim xpos As Integer = 5


        'Call function to get printer job information
        getprinterjobs("")

        'Remove all previous titles
        clearcontrols(TitlePanel)
        ' Job data is loaded before any cell is built because the row loop reads printerjobcount
        ' and the printjob arrays; the emptied TitlePanel is repainted before the new headers are
        ' added.
        TitlePanel.Refresh()

        'Build titles
        For t = 1 To 7
            'Define object and set general parameters
            Dim titletext As New PanelText("PJT" & t)
            ' Header cells are named PJT1 to PJT7 and are otherwise set up like the printer
            ' headers.
            titletext.BorderStyle = BorderStyle.None
            titletext.Height = 25
            titletext.Top = ypos
            titletext.Left = xpos
            titletext.Visible = True
            titletext.BackColor = TitlePanel.BackColor

            'Define specific elements and add to panel array
            Select Case t
                Case 1
                    titletext.Text = "Printer"
                    ' The bases are six 75-pixel columns and one 145-pixel date column, 595 in
                    ' all. The widthadj shares of 0.1 or 0.2 per column add up to 1.0. At widthadj
                    ' 0 a row ends at 5 + 595 + 7 * 5 = 635 pixels, and it grows one pixel for
                    ' each pixel of extra form width, in step with PrinterPanel.Width = 656 +
                    ' widthadj.
                    titletext.Width = 75 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 2
                    titletext.Text = "Job"
                    titletext.Width = 75 + (widthadj * 0.2)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 3
                    titletext.Text = "Owner"
                    titletext.Width = 75 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 4
                    titletext.Text = "Size"
                    titletext.Width = 75 + (widthadj * 0.2)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 5
                    titletext.Text = "Day"
                    titletext.Width = 75 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 6
                    titletext.Text = "Date"
                    titletext.Width = 145 + (widthadj * 0.2)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
                Case 7
                    titletext.Text = "Time"
                    titletext.Width = 75 + (widthadj * 0.1)
                    titletext.ForeColor = Color.Black
                    If widthadj < 0 Then
                        titletext.Font = labelfontS
                    Else
                        titletext.Font = labelfont
                    End If
                    titletext.TextAlign = ContentAlignment.MiddleCenter
            End Select

            'Add new title to panel array
            TitlePanel.Controls.Add(titletext)

            'Increase top measurements for new title
            xpos = xpos + titletext.Width + 5

        Next

        'Remove all previous list postings
        clearcontrols(PrinterPanel)
        PrinterPanel.Refresh()

        'Set up main listing morphing
        If listvw = "0" Then
            ' The range rule matches the printer view, using printerjobcount: all jobs when listvw
            ' is '0', otherwise 1 to the smaller of listlen and printerjobcount.
            CurrentListFrom.Text = 1
            CurrentListTo.Text = printerjobcount
        Else
            CurrentListFrom.Text = 1
            If listlen > printerjobcount Then
                CurrentListTo.Text = printerjobcount
            Else
                CurrentListTo.Text = listlen
            End If

        End If

        'Set main listing
        xpos = 5
        ' ypos is reset explicitly before the rows, although the header loop leaves it at 5
        ' anyway.
        ypos = 5
        For s As Integer = CurrentListFrom.Text To CurrentListTo.Text
            xpos = 5
            'Loop through object for each printer
            For t = 1 To 7
                Dim listtext As New PanelText("PJL" & t & Format(s, "000"))
                listtext.BorderStyle = BorderStyle.FixedSingle
                listtext.Height = 25
                listtext.Top = ypos
                listtext.Left = xpos
                listtext.Visible = True
                ' Every job cell, in all seven columns, gets the hand cursor.
                listtext.Cursor = Cursors.Hand 'Set cursor to hand icon

                'Define titles
                Select Case t
                    Case 1
                        ' Column 1 looks the job's printer number up in
                        ' printerlistno(1..printercount) and stops at the first match. Only a
                        ' match whose printerliststatus is 1 gives black on coral. A match with
                        ' any other status, or no match at all, gives blue on light gray. The flag
                        ' is reset for each row first.
                        listtext.Text = printjobprinter(s)
                        listtext.Width = 75 + (widthadj * 0.1)
                        'Loops through printer list to check printers existance, enabled status and online status
                        networkflag = 0
                        For u = 1 To printercount

                            If printerlistno(u) = printjobprinter(s) Then
                                If printerliststatus(u) = 1 Then
                                    networkflag = 1
                                End If
                                Exit For
                            End If
                        Next

                        'Define font
                        If networkflag = 0 Then
                            listtext.ForeColor = Color.Blue
                            listtext.BackColor = Color.LightGray
                        Else
                            listtext.ForeColor = Color.Black
                            listtext.BackColor = Color.LightCoral
                        End If
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 2
                        ' The job reference is green on gray; owner and size cells are light blue,
                        ' with size right-aligned.
                        listtext.Text = printjobref(s)
                        listtext.Width = 75 + (widthadj * 0.2)
                        listtext.ForeColor = Color.Green
                        listtext.BackColor = Color.LightGray
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfontstandard
                    Case 3
                        listtext.Text = printjobowner(s)
                        listtext.BackColor = Color.LightBlue
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfontstandard
                    Case 4
                        listtext.Text = printjobsize(s)
                        listtext.BackColor = Color.LightBlue
                        listtext.Width = 75 + (widthadj * 0.2)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleRight
                        listtext.Font = labelfontstandard
                    Case 5
                        listtext.Text = printjobweekday(s)
                        ' printjoboverdue = 1 turns the day, date and time cells coral, and any
                        ' other value gives pale green, so those three cells of a row always share
                        ' one colour.
                        If printjoboverdue(s) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 6
                        ' The day is converted with CInt and padded to two digits, while month and
                        ' year are used as stored, so a day of '7' becomes '07'. A day that cannot
                        ' be converted raises an error that goes to the handler, and the rows
                        ' already drawn stay in the panel.
                        listtext.Text = Format(CInt(printjobday(s)), "00") & "-" & printjobmonth(s) & "-" & printjobyear(s)
                        If printjoboverdue(s) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 145 + (widthadj * 0.2)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 7
                        ' Only the first five characters of the time are shown, so '14:32:10'
                        ' reads '14:32'.
                        listtext.Text = Strings.Left(printjobtime(s), 5)
                        If printjoboverdue(s) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                End Select
                'Add new title to panel array
                PrinterPanel.Controls.Add(listtext)

                'Increase top measurements for new title
                xpos = xpos + listtext.Width + 5

            Next t
            ' Rows advance by 30 pixels, as in the printer view.
            ypos = ypos + 30

        Next s

        'If the settings setup so that there are no print jobs then display basic page
        If printerjobcount = 0 Then

            ' Since no rows were drawn, this notice sits at ypos 5 and is named PREMPTY like the
            ' printer notice. Its width is 250 plus a fifth of widthadj.
            Dim nopage As New PanelText("PREMPTY")
            nopage.BorderStyle = BorderStyle.FixedSingle
            nopage.Height = 25
            nopage.Top = ypos
            nopage.Left = 5
            nopage.Visible = True
            nopage.Text = "No Print Jobs Found"
            nopage.BackColor = Color.LightCoral
            nopage.Width = 250 + (widthadj * 0.2)
            nopage.ForeColor = Color.Black
            nopage.Font = labelfont
            nopage.TextAlign = ContentAlignment.MiddleCenter
            PrinterPanel.Controls.Add(nopage)
            ypos = ypos + 30

        End If

        'If we're in page listing mode add a spacer
        If listvw = "0" Then
            ' This is the same invisible 5-pixel strip as in the printer view, again added only
            ' when listvw is '0'.
            Dim spacer As New PanelText("SPACER")
            xpos = 5
            spacer.Location = New Point(xpos, ypos)
            spacer.BorderStyle = BorderStyle.None
            spacer.BackColor = PrinterPanel.BackColor
            spacer.Height = 5
            spacer.Text = ""
            PrinterPanel.Controls.Add(spacer)
        End If

        ' Job count text uses the singular only for exactly one job, plus the search suffix when
        ' PSEARCH has text.
        If printerjobcount = 0 Then
            MainLabelDetail.Text = "No print jobs found"
        Else
            If printerjobcount = 1 Then
                MainLabelDetail.Text = "1 print job found"
            Else
                MainLabelDetail.Text = printerjobcount & " print jobs found"
            End If
        End If
        If PSEARCH.Text <> "" Then
            MainLabelDetail.Text = MainLabelDetail.Text & " (with search)"
        End If
        MainLabelDetail.Visible = True
        ' getpageno reads CurrentList.Text to choose printerjobcount; every caller of this
        ' function in this class reaches it with CurrentList not '0'.
        getpageno()
        Return True
' The handler logs and reports errors the same way as the other draw functions.
errorhandler:
    updatesyslog("drawprintjobs", "ERROR " & CStr(Err.Number) & " " & Err.Description)
    MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbCrLf & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
    Return True
    End Function


    ''' <summary>
    ''' Redraws only the job rows for the current From/To range, reusing the job and printer arrays
    ''' already loaded. Unlike drawnextprinterlistpage, it also adds the spacer strip when listvw is
    ''' '0' and updates the page label itself; the paging handlers then call getpageno a second time
    ''' with the same result. Its cell code mirrors drawprintjobs, so any column change belongs in
    ''' both.
    ''' </summary>
    Public Function drawnextprintjobspage()
        On Error GoTo errorhandler

        Dim labelfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim labelfontstandard As New Font("Sans Serif", 9, FontStyle.Regular)
        Dim labelfontS As New Font("Sans Serif", 8, FontStyle.Bold)

        'Set up network flag
        Dim networkflag As Integer = 0

        'Remove all previous list postings
        clearcontrols(PrinterPanel)
        PrinterPanel.Refresh()

        'create titles
        Dim ypos As Integer = 5
        ' Rows start at the top of the panel, because this page replaces the previous one.
        Dim xpos As Integer = 5

        'Set main listing
        ypos = 5
        For s As Integer = CurrentListFrom.Text To CurrentListTo.Text
            xpos = 5
            'Loop through object for each printer
            For t = 1 To 7
                Dim listtext As New PanelText("PJL" & t & Format(s, "000"))
                listtext.BorderStyle = BorderStyle.FixedSingle
                listtext.Height = 25
                listtext.Top = ypos
                listtext.Left = xpos
                listtext.Visible = True
                listtext.Cursor = Cursors.Hand 'Set cursor to hand icon

                'Define titles
                Select Case t
                    Case 1
                        ' This uses the same printer lookup as drawprintjobs: only a match with
                        ' status 1 turns the cell coral.
                        listtext.Text = printjobprinter(s)
                        listtext.Width = 75 + (widthadj * 0.1)
                        'Loops through printer list to check printers existance, enabled status and online status
                        networkflag = 0
                        For u = 1 To printercount

                            If printerlistno(u) = printjobprinter(s) Then
                                If printerliststatus(u) = 1 Then
                                    networkflag = 1
                                End If
                                Exit For
                            End If
                        Next

                        'Define font
                        If networkflag = 0 Then
                            listtext.ForeColor = Color.Blue
                            listtext.BackColor = Color.LightGray
                        Else
                            listtext.ForeColor = Color.Black
                            listtext.BackColor = Color.LightCoral
                        End If
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 2
                        listtext.Text = printjobref(s)
                        listtext.Width = 75 + (widthadj * 0.2)
                        listtext.ForeColor = Color.Green
                        listtext.BackColor = Color.LightGray
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfontstandard
                    Case 3
                        listtext.Text = printjobowner(s)
                        listtext.BackColor = Color.LightBlue
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfontstandard
                    Case 4
                        listtext.Text = printjobsize(s)
                        listtext.BackColor = Color.LightBlue
                        listtext.Width = 75 + (widthadj * 0.2)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleRight
                        listtext.Font = labelfontstandard
                    Case 5
                        listtext.Text = printjobweekday(s)
                        If printjoboverdue(s) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 6
                        listtext.Text = Format(CInt(printjobday(s)), "00") & "-" & printjobmonth(s) & "-" & printjobyear(s)
                        If printjoboverdue(s) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 145 + (widthadj * 0.2)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 7
                        listtext.Text = Strings.Left(printjobtime(s), 5)
                        If printjoboverdue(s) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 75 + (widthadj * 0.1)
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                End Select
                'Add new title to panel array
                PrinterPanel.Controls.Add(listtext)

                'Increase top measurements for new title
                xpos = xpos + listtext.Width + 5

            Next t
            ypos = ypos + 30

        Next s

        'If the settings setup so that there are no print jobs then display basic page
        If printerjobcount = 0 Then

            ' This notice appears only with no jobs. As in the printer view, the paging handlers
            ' in this class do not reach here with a count of 0.
            Dim nopage As New PanelText("PREMPTY")
            nopage.BorderStyle = BorderStyle.FixedSingle
            nopage.Height = 25
            nopage.Top = ypos
            nopage.Left = 5
            nopage.Visible = True
            nopage.Text = "No Print Jobs Found"
            nopage.BackColor = Color.LightCoral
            nopage.Width = 125 + (widthadj * 0.2)
            nopage.ForeColor = Color.Black
            nopage.Font = labelfont
            nopage.TextAlign = ContentAlignment.MiddleCenter
            PrinterPanel.Controls.Add(nopage)
            ypos = ypos + 30

        End If

        'If we're in page listing mode add a spacer
        If listvw = "0" Then
            ' The spacer is added only when listvw is '0'.
            Dim spacer As New PanelText("SPACER")
            xpos = 5
            spacer.Location = New Point(xpos, ypos)
            spacer.BorderStyle = BorderStyle.None
            spacer.BackColor = PrinterPanel.BackColor
            spacer.Height = 5
            spacer.Text = ""
            PrinterPanel.Controls.Add(spacer)
        End If

        getpageno()
        Return True 'End by returning 'true'
errorhandler:
    updatesyslog("drawnextprintjobspage", "ERROR " & CStr(Err.Number) & " " & Err.Description)
    MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbCrLf & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
    Return True
    End Function

    ''' <summary>
    ''' Switches to the printer view. It clears the search box so the count label carries no search
    ''' suffix, resets LoginScreen's progress bar, marks CurrentList '0' and redraws. The wait
    ''' cursor is set and the form refreshed before drawing, so the cursor change is painted before
    ''' the rebuild starts; both are restored afterwards, since drawprinterlist catches its own
    ''' errors.
    ''' </summary>
    Private Sub Button1PrintList_Click(sender As Object, e As EventArgs) Handles Button1PrintList.Click
        PSEARCH.Text = ""
        LoginScreen.ProgressBar1.Value = 0
        CurrentList.Text = "0"
        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        drawprinterlist()
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches to the job view the same way, with CurrentList set to '1'; this button leaves the
    ''' progress bar alone.
    ''' </summary>
    Private Sub Button2PrintJobs_Click(sender As Object, e As EventArgs) Handles Button2PrintJobs.Click
        PSEARCH.Text = ""
        CurrentList.Text = "1"
        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        drawprintjobs()
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares LoginScreen for editing connection settings. It sets setupsource to 2, enables the
    ''' address and port fields, shows MP_FINDPORT, hides the wait label and progress bar, and
    ''' labels the button Save. It then fills the fields from serverip and serverport, shows that
    ''' form and hides this one.
    ''' </summary>
    Private Sub Button5Settings_Click(sender As Object, e As EventArgs) Handles Button5Settings.Click
        Dim tempvar As String = ""

        setupsource = 2

        LoginScreen.IPNO1.Enabled = True
        LoginScreen.IPNO2.Enabled = True
        LoginScreen.IPNO3.Enabled = True
        LoginScreen.IPNO4.Enabled = True
        LoginScreen.SSHPNO.Enabled = True
        LoginScreen.MP_FINDPORT.Visible = True
        LoginScreen.WaitLabel.Visible = False
        LoginScreen.ProgressBar1.Visible = False
        LoginScreen.ButtonSave.Text = "Save"
        'Split and populate server IP fields
        LoginScreen.IPNO1.Text = Strings.Left(serverip, InStr(serverip, ".") - 1)
        tempvar = Strings.Right(serverip, Len(serverip) - InStr(serverip, "."))
        LoginScreen.IPNO2.Text = Strings.Left(tempvar, InStr(tempvar, ".") - 1)
        tempvar = Strings.Right(tempvar, Len(tempvar) - InStr(tempvar, "."))
        LoginScreen.IPNO3.Text = Strings.Left(tempvar, InStr(tempvar, ".") - 1)
        tempvar = Strings.Right(tempvar, Len(tempvar) - InStr(tempvar, "."))
        LoginScreen.IPNO4.Text = tempvar

        LoginScreen.SSHPNO.Text = serverport

        'Show Login screen and hide Main
        LoginScreen.Show()
        ' Hide keeps this form alive rather than disposing it, which matters because its Disposed
        ' handler ends the application.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Disposing this form stops the whole process with End, closing every other form with it.
    ''' </summary>
    Private Sub MainForm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        End
    End Sub

    ''' <summary>
    ''' Gives the navigation icons a hand cursor, computes listlen with the same formula as the draw
    ''' functions, restores a maximized window if scrsize is '1', then marks the form ready for list
    ''' rebuilding.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set some parameters
        MP_HELP.Cursor = Cursors.Hand
        MP_FirstPage.Cursor = Cursors.Hand
        MP_PreviousPage.Cursor = Cursors.Hand
        MP_NextPage.Cursor = Cursors.Hand
        MP_LastPage.Cursor = Cursors.Hand
        MP_RefreshList.Cursor = Cursors.Hand

        'Set the listing length
        listlen = Fix(((PrinterPanel.Height - 5) / 30))

        'Determine whether to show at start
        If scrsize = "1" Then
            ' Any SizeChanged raised by maximizing here still finds formready at 0, so that
            ' handler lays out the controls for the new size but draws no list.
            Me.WindowState = FormWindowState.Maximized
        End If
        'Refresh windows form after main load before handing back to main form load
        Application.DoEvents()
        ' DoEvents lets pending paint and resize messages run while formready is still 0; from
        ' here on SizeChanged may rebuild the list.
        formready = 1
    End Sub

    ''' <summary>
    ''' Saves the window state as 'screensize' under the application's HKEY_CURRENT_USER key: '1'
    ''' when maximized and '0' when normal, the value MainForm_Load compares scrsize against. A
    ''' minimized window writes nothing, so minimizing keeps the last saved choice.
    ''' </summary>
    Private Sub MainForm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then

        ElseIf Me.WindowState = FormWindowState.Maximized Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "screensize", "1")

        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "screensize", "0")

        End If
    End Sub

    ''' <summary>
    ''' Lays the controls out relative to the default form size, recomputes listlen, and once the
    ''' form is ready rebuilds or redraws the active list.
    ''' </summary>
    Private Sub MainForm_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Dim oldlistlen As Integer

        ' Minimized windows are skipped, so their tiny size never turns into large negative
        ' offsets or a listlen of 0.
        If Me.WindowState = FormWindowState.Minimized Then

        Else
            oldlistlen = listlen
            ' widthadj and heightadj are the form's growth beyond 932 x 528. A 1132 x 628 form
            ' gives 200 and 100, which makes both panels 856 wide, PrinterPanel 490 high and the
            ' navigation icons 200 pixels further right. Every draw function also reads widthadj
            ' for column widths.
            widthadj = Me.Width - 932   'these are the default sizes of the main form components
            heightadj = Me.Height - 528
            TitlePanel.Width = 656 + widthadj
            PrinterPanel.Width = 656 + widthadj
            PrinterPanel.Height = 390 + heightadj
            Button6PageListing.Top = 388 + heightadj
            Button5Settings.Top = 438 + heightadj
            PictureBox1.Top = 305 + heightadj
            PageLabel.Left = 546 + widthadj
            MP_FirstPage.Left = 668 + widthadj
            MP_PreviousPage.Left = 707 + widthadj
            MP_NextPage.Left = 746 + widthadj
            MP_LastPage.Left = 785 + widthadj
            MP_RefreshList.Left = 832 + widthadj
            MP_HELP.Left = 871 + widthadj


            ' With PrinterPanel 490 high, listlen = Fix(485 / 30) = 16.
            listlen = Fix(((PrinterPanel.Height - 5) / 30))

            If formready = 1 Then
                ' A full redraw reloads data and returns to entry 1, so a size change that alters
                ' the row count sends the user back to the first page. When the count is
                ' unchanged, redrawprinterpanel is called instead, and this code leaves
                ' CurrentListFrom/To as they were.
                If oldlistlen <> listlen Then  'don't rebuild the list if we don't have to
                    If CurrentList.Text = "0" Then
                        Me.UseWaitCursor = True
                        Me.Cursor = Cursors.WaitCursor
                        Me.Refresh()
                        drawprinterlist()
                        Me.UseWaitCursor = False
                        Me.Cursor = Cursors.Default
                    Else
                        Me.UseWaitCursor = True
                        Me.Cursor = Cursors.WaitCursor
                        Me.Refresh()
                        drawprintjobs()
                        Me.UseWaitCursor = False
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    redrawprinterpanel()
                End If
            End If
            'No more resizing code after this line
        End If
    End Sub

    ''' <summary>
    ''' Shows NewPrinter after calling setupscreen with 1; the advanced button below passes 2
    ''' instead.
    ''' </summary>
    Private Sub Button3PrintNew_Click(sender As Object, e As EventArgs) Handles Button3PrintNew.Click
        NewPrinter.setupscreen(1)
        NewPrinter.Show()
    End Sub

    Private Sub Button4PrintNewAdv_Click(sender As Object, e As EventArgs) Handles Button4PrintNewAdv.Click
        NewPrinter.setupscreen(2)
        NewPrinter.Show()
    End Sub

    ''' <summary>
    ''' The help reference depends on the exact MainLabel text set by drawprinterlist. Any other
    ''' text, including the job view title, selects the other reference, so renaming that title
    ''' changes which help is shown.
    ''' </summary>
    Private Sub MP_HELP_Click(sender As Object, e As EventArgs) Handles MP_HELP.Click

        If MainLabel.Text = "Print List / Status" Then
            HelpScreen.HELPREF.Text = "4"
        Else
            HelpScreen.HELPREF.Text = "15"
        End If

        HelpScreen.setupscreen()
        HelpScreen.Show()
    End Sub

    ''' <summary>
    ''' Toggles listvw between '0' and '1', saves it as 'listview' in the registry, and shows the
    ''' page label and the four page arrows only when it becomes '1'. It then redraws the active
    ''' view from entry 1, so the range matches the new mode.
    ''' </summary>
    Private Sub Button6PageListing_Click(sender As Object, e As EventArgs) Handles Button6PageListing.Click
        If listvw = "0" Then
            Button6PageListing.Text = "Page Listing : ON"
            listvw = "1"
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "listview", "1")
            PageLabel.Visible = True
            MP_FirstPage.Visible = True
            MP_PreviousPage.Visible = True
            MP_NextPage.Visible = True
            MP_LastPage.Visible = True
        Else
            Button6PageListing.Text = "Page Listing : OFF"
            listvw = "0"
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "listview", "0")
            PageLabel.Visible = False
            MP_FirstPage.Visible = False
            MP_PreviousPage.Visible = False
            MP_NextPage.Visible = False
            MP_LastPage.Visible = False
        End If

        'redraw screen
        If CurrentList.Text = "0" Then
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            drawprinterlist()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        Else
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            drawprintjobs()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Full redraw of whichever view CurrentList.Text names; data is reloaded and the range goes
    ''' back to entry 1.
    ''' </summary>
    Private Sub MP_RefreshList_Click(sender As Object, e As EventArgs) Handles MP_RefreshList.Click
        If CurrentList.Text = "0" Then
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            drawprinterlist()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        Else
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            drawprintjobs()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Moves forward one page: the new From is one past the old To, and To is From + listlen - 1,
    ''' capped at the count. With 25 entries and listlen 12, From 1 To 12 becomes From 13 To 24,
    ''' then From 25 To 25; at To 25 nothing happens.
    ''' </summary>
    Private Sub MP_NextPage_Click(sender As Object, e As EventArgs) Handles MP_NextPage.Click

        'Do nothing if we're at the end
        Dim maxlen As Integer
        If CurrentList.Text = "0" Then
            maxlen = printercount
        Else
            maxlen = printerjobcount
        End If

        If CInt(CurrentListTo.Text) < maxlen Then
            CurrentListFrom.Text = CStr(CInt(CurrentListTo.Text) + 1)  'Set new Current from position to current to position +1
            If CInt(CurrentListFrom.Text) + listlen - 1 > maxlen Then
                CurrentListTo.Text = maxlen
            Else
                CurrentListTo.Text = CInt(CurrentListFrom.Text) + listlen - 1
            End If
            ' Only the rows are redrawn, from the data already loaded, and getpageno then updates
            ' the label.
            If CurrentList.Text = "0" Then
                drawnextprinterlistpage()
            Else
                drawnextprintjobspage()
            End If
            getpageno()
        End If

    End Sub

    ''' <summary>
    ''' Moves back one page: From drops by listlen, clamped at 1, and To becomes From + listlen - 1,
    ''' capped at the count. From 25 with listlen 12 gives From 13 To 24. From 5 would give -7,
    ''' clamped to 1, so To is 12. Nothing happens when From is already 1.
    ''' </summary>
    Private Sub MP_PreviousPage_Click(sender As Object, e As EventArgs) Handles MP_PreviousPage.Click

        'Do nothing if we're at the top
        Dim maxlen As Integer
        Dim temppos As Double = 0

        If CurrentList.Text = "0" Then
            maxlen = printercount
        Else
            maxlen = printerjobcount
        End If

        temppos = CInt(CurrentListFrom.Text)

        If CInt(CurrentListFrom.Text) > 1 Then
            temppos = CInt(CurrentListFrom.Text) - listlen  'Set new Current from position to CurrentFrom-listlen
            If temppos < 1 Then
                CurrentListFrom.Text = 1
            Else
                CurrentListFrom.Text = CStr(temppos)
            End If
            CurrentListTo.Text = CInt(CurrentListFrom.Text) + listlen - 1

            If CInt(CurrentListTo.Text) > maxlen Then
                CurrentListTo.Text = maxlen
            End If

            If CurrentList.Text = "0" Then
                drawnextprinterlistpage()
            Else
                drawnextprintjobspage()
            End If
            getpageno()
        End If

    End Sub

    ''' <summary>
    ''' Jumps to entries 1 to listlen, capped at the count; nothing happens when From is already 1.
    ''' </summary>
    Private Sub MP_FirstPage_Click(sender As Object, e As EventArgs) Handles MP_FirstPage.Click
        Dim maxlen As Integer
        If CurrentList.Text = "0" Then
            maxlen = printercount
        Else
            maxlen = printerjobcount
        End If

        If CInt(CurrentListFrom.Text) > 1 Then

            CurrentListFrom.Text = 1  'Set new Current from position to the first posting
            CurrentListTo.Text = CInt(CurrentListFrom.Text) + listlen - 1

            If CInt(CurrentListTo.Text) > maxlen Then
                CurrentListTo.Text = maxlen
            End If

            If CurrentList.Text = "0" Then
                drawnextprinterlistpage()
            Else
                drawnextprintjobspage()
            End If
            getpageno()
        End If

    End Sub

    ''' <summary>
    ''' Moves to the final page only when the entries exceed one page and the last entry is not
    ''' already shown. If the count divides evenly, the last page starts listlen back from the end,
    ''' so 24 entries with listlen 12 give From 13. Otherwise it starts after the last full page, so
    ''' 25 gives Fix(2.08) * 12 + 1 = 25. To is set to the count in both cases.
    ''' </summary>
    Private Sub MP_LastPage_Click(sender As Object, e As EventArgs) Handles MP_LastPage.Click
        Dim maxlen As Integer

        If CurrentList.Text = "0" Then
            maxlen = printercount
        Else
            maxlen = printerjobcount
        End If

        If maxlen > listlen And CInt(CurrentListTo.Text) <> maxlen Then

            If Fix(maxlen / listlen) = maxlen / listlen Then
                CurrentListFrom.Text = ((Fix(maxlen / listlen) - 1) * listlen) + 1
                CurrentListTo.Text = maxlen
            Else
                CurrentListFrom.Text = ((Fix(maxlen / listlen)) * listlen) + 1
                CurrentListTo.Text = maxlen
            End If

            If CurrentList.Text = "0" Then
                drawnextprinterlistpage()
            Else
                drawnextprintjobspage()
            End If
            getpageno()
        End If

    End Sub

    ''' <summary>
    ''' Clicking PictureBox2 does the same full redraw of the active view as MP_RefreshList.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        If CurrentList.Text = "0" Then
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            drawprinterlist()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        Else
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            drawprintjobs()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Enter runs a full redraw of the active view, and the count label gets the search suffix
    ''' while PSEARCH is non-empty. Numeric text is first normalized through CInt, so '007' becomes
    ''' '7' and '12.6' becomes '13'. A numeric value outside the Integer range makes CInt raise an
    ''' exception, which this handler does not catch. Other keys do nothing here.
    ''' </summary>
    Private Sub PSEARCH_KeyDown(sender As Object, e As KeyEventArgs) Handles PSEARCH.KeyDown

        If e.KeyCode = Keys.Return Then
            If Len(PSEARCH.Text) > 0 And IsNumeric(PSEARCH.Text) Then
                PSEARCH.Text = CInt(PSEARCH.Text)
            End If
            If CurrentList.Text = "0" Then
                Me.UseWaitCursor = True
                Me.Cursor = Cursors.WaitCursor
                Me.Refresh()
                drawprinterlist()
                Me.UseWaitCursor = False
                Me.Cursor = Cursors.Default
            Else
                Me.UseWaitCursor = True
                Me.Cursor = Cursors.WaitCursor
                Me.Refresh()
                drawprintjobs()
                Me.UseWaitCursor = False
                Me.Cursor = Cursors.Default
            End If

        End If
    End Sub

End Class
