''' <summary>
''' Lists the queued jobs of the printer whose number is in PRNO1 as rows of labels, lets the user
''' mark jobs for cancelling, then cancels them and re-enables or restarts the printer through
''' commands sent by sendsshcmd. setupscreen runs before the list is shown: it clears the marks,
''' sets the status label from the shared printer list and calls drawprintsubjobs. drawprintsubjobs
''' reloads the job arrays through getprinterjobs and rebuilds PrinterPanel. The marks are kept in
''' printjobclearlist and printjobclearstatus, counted by printjobclearcount; the drawing only reads
''' them, MP_DELALL fills them, and ButtonCreate acts on them and then empties them. Closing the
''' form clears subopen and redraws the main form's job list.
''' </summary>
Public Class PrintJobs

    Public Function setupscreen()


        ' Starts with no marks, so every row is first drawn as KEEP.
        printjobclearcount = 0

        ' OK is the default; only a printer entry matching PRNO1 with status 1 turns it to
        ' DISABLED, and with no match it stays OK.
        PRNSTATUS.Text = "OK"
        PRNSTATUS.BackColor = Color.PaleGreen

        For ns = 1 To printercount
            ' The comparison is made as text, and Exit For means the first matching entry decides
            ' the status.
            If printerlistno(ns) = PRNO1.Text Then
                If printerliststatus(ns) = 1 Then
                    PRNSTATUS.Text = "DISABLED"
                    PRNSTATUS.BackColor = Color.LightCoral
                End If
                Exit For
            End If
        Next
        MP_HELP.Cursor = Cursors.Hand
        MP_DELALL.Cursor = Cursors.Hand
        MP_REFLIST.Cursor = Cursors.Hand


        drawprintsubjobs()
        Return True

    End Function


    Public Function drawprintsubjobs() As Object

        ' Any failure while loading or drawing jumps to errorhandler, which resets the cursor,
        ' logs the error, shows a message and still returns True.
        On Error GoTo errorhandler

        Dim labelfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim labelfontstandard As New Font("Sans Serif", 9, FontStyle.Regular)

        Dim listtext As PanelText
        Dim jobmarked As Integer = 0
        UseWaitCursor = True
        Cursor = Cursors.WaitCursor
        Refresh()
        ' Refills printerjobcount and the printjob arrays for this printer; each row below reads
        ' them by the 1-based index ns. If PRNO1 is not numeric, CInt fails and control lands in
        ' errorhandler.
        getprinterjobs(CInt(PRNO1.Text))

        ' Empties the panel so each refresh draws the whole list from scratch.
        clearcontrols(PrinterPanel)
        PrinterPanel.Refresh()


        Dim leftpos As Integer = 5
        Dim toppos As Integer = 5
        ' Each job gets one row of five labels named PSS plus the column number and the
        ' three-digit job index, so column 3 of job 7 is PSS3007. Rows are 25 high on a 30 step,
        ' so row n starts at 5 + 30*(n-1).
        For ns = 1 To printerjobcount
            leftpos = 5
            ' leftpos grows by each label's width plus a 5 gap, so the columns start at 5, 70,
            ' 135, 200 and 350.
            For cs = 1 To 5
                listtext = New PanelText("PSS" & cs & Format(ns, "000"))
                listtext.BorderStyle = BorderStyle.FixedSingle
                listtext.Height = 25
                listtext.Top = toppos
                listtext.Left = leftpos
                listtext.Visible = True
                Select Case cs
                    Case 1
                        listtext.Text = printjobref(ns)
                        listtext.Width = 60
                        listtext.ForeColor = Color.Green
                        listtext.BackColor = Color.LightGray
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfontstandard
                    Case 2
                        listtext.Text = printjobowner(ns)
                        listtext.BackColor = Color.LightBlue
                        listtext.Width = 60
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfontstandard
                    Case 3
                        listtext.Text = printjobsize(ns)
                        listtext.BackColor = Color.LightBlue
                        listtext.Width = 60
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleRight
                        listtext.Font = labelfontstandard
                    Case 4
                        ' Builds weekday, two-digit day, month and year, so a day of "3" shows as
                        ' "03".
                        listtext.Text = printjobweekday(ns) & " " & Format(CInt(printjobday(ns)), "00") & "-" & printjobmonth(ns) & "-" & printjobyear(ns)
                        ' Only an overdue flag of 1 turns the date red; any other value shows
                        ' green.
                        If printjoboverdue(ns) = 1 Then
                            listtext.BackColor = Color.LightCoral
                        Else
                            listtext.BackColor = Color.PaleGreen
                        End If
                        listtext.Width = 145
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                    Case 5  ' Button
                        jobmarked = 0
                        ' A row shows DELETE only when the mark list holds this printer number, a
                        ' hyphen and this job's ref with status 1; any other entry leaves it as
                        ' KEEP.
                        For io As Integer = 1 To printjobclearcount
                            If printjobclearlist(io) = PRNO1.Text & "-" & printjobref(ns) And printjobclearstatus(io) = 1 Then
                                jobmarked = 1
                                Exit For
                            End If
                        Next
                        If jobmarked = 0 Then
                            listtext.Text = "KEEP"
                            listtext.BackColor = Color.PaleGreen
                        Else
                            listtext.Text = "DELETE"
                            listtext.BackColor = Color.LightCoral
                        End If
                        listtext.Width = 75
                        listtext.ForeColor = Color.Black
                        listtext.TextAlign = ContentAlignment.MiddleCenter
                        listtext.Font = labelfont
                        listtext.Cursor = Cursors.Hand
                End Select
                PrinterPanel.Controls.Add(listtext)
                leftpos = leftpos + listtext.Width + 5
            Next
            toppos = toppos + 30
        Next
        ' Puts the empty notice and the spacer back at the left edge.
        leftpos = 5
        ' With no jobs toppos is still 5, so the notice takes the first row and the spacer goes to
        ' 35.
        If printerjobcount = 0 Then

            listtext = New PanelText("PREMPTY")
            listtext.BorderStyle = BorderStyle.FixedSingle
            listtext.Height = 25
            listtext.Top = 5
            listtext.Left = 5
            listtext.Visible = True
            listtext.Text = "No Print Jobs Found"
            listtext.BackColor = Color.LightCoral
            listtext.Width = 250
            listtext.ForeColor = Color.Black
            listtext.Font = labelfont
            listtext.TextAlign = ContentAlignment.MiddleCenter
            PrinterPanel.Controls.Add(listtext)
            toppos = toppos + 30
        End If
        ' A borderless label 5 high in the panel's colour sits below the last row and leaves a gap
        ' under the list; after three jobs it is placed at top 95.
        listtext = New PanelText("SPACER")
        listtext.Location = New Point(leftpos, toppos)
        listtext.BorderStyle = BorderStyle.None
        listtext.BackColor = PrinterPanel.BackColor
        listtext.Height = 5
        listtext.Text = ""
        PrinterPanel.Controls.Add(listtext)
        UseWaitCursor = False
        Cursor = Cursors.Default
        Return True

errorhandler:
        UseWaitCursor = False
        Cursor = Cursors.Default
        ' The log entry names this routine and gives the error number and text.
        updatesyslog("drawprintsubjobs", "ERROR " & Err.Number & " " & Err.Description)
        MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbNewLine & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
        Return True

    End Function

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        ' Back to the main screen
        subopen = 0
        ' Redraws the main screen's job list so it shows any changes made here.
        MainForm.drawprintjobs()

        Close()
    End Sub

    ''' <summary>
    ''' Runs when the form is disposed, so leaving by any route also clears subopen and redraws the
    ''' main list.
    ''' </summary>
    Private Sub PrintJobs_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' Back to the main screen
        subopen = 0
        MainForm.drawprintjobs()

    End Sub


    ''' <summary>
    ''' Replaces any earlier marks with one entry per current job, all at status 1, then redraws so
    ''' every row shows DELETE; with no jobs the count stays 0.
    ''' </summary>
    Private Sub MP_DELALL_Click(sender As System.Object, e As System.EventArgs) Handles MP_DELALL.Click
        ' Mark all for deletion

        printjobclearcount = 0
        For ns = 1 To printerjobcount
            printjobclearcount = printjobclearcount + 1
            printjobclearlist(printjobclearcount) = PRNO1.Text & "-" & printjobref(ns)
            printjobclearstatus(printjobclearcount) = 1
        Next
        drawprintsubjobs()
    End Sub

    ''' <summary>
    ''' Wraps the value in single quotes for a POSIX shell and turns each inner quote into '\''
    ''' (close, escaped quote, reopen), so ab'c becomes 'ab'\''c'.
    ''' </summary>
    Private Function ShellQuote(value As String) As String
        Return "'" & Replace(value, "'", "'\''") & "'"
    End Function

    Private Sub ButtonCreate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCreate.Click
        Dim printmessage As String = ""
        Dim sshcommand As String = ""
        ' The cancel step runs only when marks exist.
        If printjobclearcount > 0 Then
            UseWaitCursor = True
            Cursor = Cursors.WaitCursor
            Refresh()
            For ns = 1 To printjobclearcount
                ' Only entries marked DELETE (status 1) are cancelled; those switched back to KEEP
                ' stay. An entry holds the printer number, a hyphen and the job ref, so the job is
                ' named lptN- and the part after the hyphen. That part is quoted so spaces or
                ' quotes in it cannot split the command or start another one.
                If printjobclearstatus(ns) = 1 Then
                    ' InStr finds the first hyphen, so a ref that contains hyphens keeps them. For
                    ' example, the mark "2-15" on printer 2 sends cancel lpt2-'15', which the
                    ' shell reads as lpt2-15.
                    printmessage = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/bin/cancel lpt" & CInt(PRNO1.Text) & "-" & ShellQuote(Mid(printjobclearlist(ns), InStr(printjobclearlist(ns), "-") + 1)) & "; sleep 1", 67)
                    ' The server log gets the unquoted job name.
                    updateserverlog("cancel lpt" & CInt(PRNO1.Text) & "-" & Mid(printjobclearlist(ns), InStr(printjobclearlist(ns), "-") + 1))
                End If
            Next
            ' The job list is read again, so the release below does not restart the jobs just
            ' cancelled.
            getprinterjobs(CInt(PRNO1.Text))
            UseWaitCursor = False
            Cursor = Cursors.Default
        End If
        ' Is printer disabled?
        printmessage = ""
        ' For a disabled printer, lpadmin -E enables it. lpstat piped through grep then prints
        ' nothing unless the printer still reports disabled.
        If PRNSTATUS.Text = "DISABLED" Then
            UseWaitCursor = True
            Cursor = Cursors.WaitCursor
            Refresh()
            printmessage = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & CInt(PRNO1.Text) & " -E ; sleep 2", 68)
            updateserverlog("lpadmin -p lpt" & CInt(PRNO1.Text) & " -E")
            printmessage = sendsshcmd(serverip, serverport, serverpassword, "lpstat -p lpt" & CInt(PRNO1.Text) & " | grep disabled", 69)
            ' Empty grep output is taken to mean the printer is enabled, so the held jobs can be
            ' restarted.
            If printmessage = "" Then
                PRNSTATUS.Text = "OK"
                PRNSTATUS.BackColor = Color.PaleGreen
                Refresh()
                ' Each job left in the list is restarted with -H restart and a one-second pause.
                For ns = 1 To printerjobcount
                    printmessage = sendsshcmd(serverip, serverport, serverpassword, "lp -d lpt" & CInt(PRNO1.Text) & " -i " & ShellQuote(printjobref(ns)) & " -H restart ; sleep 1", 70)
                Next
                ' Is printer still disabled?
                printmessage = sendsshcmd(serverip, serverport, serverpassword, "lpstat -p lpt" & CInt(PRNO1.Text) & " | grep disabled", 71)
                ' Any output from the second check means the printer disabled itself again, so the
                ' label goes back to DISABLED.
                If Not printmessage = "" Then
                    PRNSTATUS.Text = "DISABLED"
                    PRNSTATUS.BackColor = Color.LightCoral
                End If
            Else
                ' The enable did not take hold, so no jobs are restarted.
                PRNSTATUS.Text = "DISABLED"
                PRNSTATUS.BackColor = Color.LightCoral
            End If

            UseWaitCursor = False
            Cursor = Cursors.Default
        Else
            ' Just release the print jobs
            UseWaitCursor = True
            ' The printer is not marked disabled, so its jobs are restarted without changing the
            ' printer state.
            Cursor = Cursors.WaitCursor
            Refresh()
            For ns = 1 To printerjobcount
                printmessage = sendsshcmd(serverip, serverport, serverpassword, "lp -d lpt" & CInt(PRNO1.Text) & " -i " & ShellQuote(printjobref(ns)) & " -H restart ; sleep 1", 72)
            Next
            UseWaitCursor = False
            Cursor = Cursors.Default
        End If


        ' Every mark is dropped, including any with a status other than 1, so the redraw reloads
        ' the jobs and shows each remaining row as KEEP.
        printjobclearcount = 0
        drawprintsubjobs()
    End Sub

    Private Sub MP_REFLIST_Click(sender As System.Object, e As System.EventArgs) Handles MP_REFLIST.Click
        ' Refresh list

        drawprintsubjobs()
    End Sub

    Private Sub MP_HELP_Click(sender As System.Object, e As System.EventArgs) Handles MP_HELP.Click
        HelpScreen.HELPREF.Text = "16"
        HelpScreen.setupscreen()
        HelpScreen.Show()

    End Sub


End Class
