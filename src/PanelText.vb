''' <summary>
''' A label that acts as a clickable cell in printer, job, IP and help lists, with its behaviour
''' chosen by the prefix of its Name. The last three characters of the name give a row index into
''' shared arrays such as printerlistno, printjobref and printjobprinter. A single click opens help
''' topics. A double-click routes by prefix to edit forms, SSH commands that re-enable a printer or
''' cancel a job, a delete/keep toggle, or returning a chosen IP. The shared subopen flag stops a
''' second edit form from opening while one is already up.
''' </summary>
Public Class PanelText
    Inherits Label
   
    
    ''' <summary>
    ''' The name passed in drives every handler below, so it must carry both the prefix and the
    ''' three-digit row suffix.
    ''' </summary>
    Public Sub New(name As String)
        MyBase.New()
        Me.Name = name
        Me.Text = ""
        Me.Height = 20
        Me.TextAlign = Drawing.ContentAlignment.MiddleLeft
    End Sub

    Private Sub PanelText_Click(sender As Object, e As EventArgs) Handles Me.Click
        'Help system click
        If Microsoft.VisualBasic.Left(Me.Name, 12) = "MP_HELPINDEX" Then
            ' The last three characters become the topic number, so "MP_HELPINDEX007" stores 7
            ' before showhelp is called.
            HelpScreen.HELPREF.Text = CInt(Microsoft.VisualBasic.Right(Me.Name, 3))
            HelpScreen.showhelp()
        End If
    End Sub

    Private Sub PanelText_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Dim holdresult As MsgBoxResult
        Dim outcome As Integer = 0
        Dim cmdresult As String = ""


        ' Order matters: PJL1 is tested before the general PJL branch, so a PJL1 cell opens the
        ' alert editor and never reaches the delete prompt.
        If Microsoft.VisualBasic.Left(Me.Name, 4) = "PRL1" Then
            'Printer list - screen parameters for printer edit
            If subopen = 1 Then Exit Sub
            ' Setting subopen makes later double-clicks on PRL1, PJL1 and PJL cells exit early.
            subopen = 1
            ' PRREF receives the row index, while PRNO1 receives the printer number stored at that
            ' row.
            EditPrinter.PRREF.Text = CInt(Microsoft.VisualBasic.Right(Me.Name, 3))
            EditPrinter.PRNO1.Text = printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))
            EditPrinter.setupscreen()
            EditPrinter.Show()
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 4) = "PRL3" Then
            'Printer list - click to select, then goes to job queue screen
            MainForm.PSEARCH.Text = CInt(printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))))
            ' CurrentList is set to "1" before drawprintjobs runs for the printer just placed in
            ' PSEARCH.
            MainForm.CurrentList.Text = "1"
            ' The wait cursor is shown and the label repainted first, so the cursor is visible
            ' while drawprintjobs blocks the UI thread.
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            MainForm.drawprintjobs()
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 4) = "PRL6" Then
            'Printer list - enable/disable single printer (reconnect)
            If Me.Text = "Disabled" Then
                ' Only a cell that reads "Disabled" acts; any other text does nothing.
                MainForm.UseWaitCursor = True
                MainForm.Cursor = Cursors.WaitCursor
                MainForm.Refresh()
                ' The queue name is "lpt" plus the printer number, so printer 12 gives "lpadmin -p
                ' lpt12 -E" followed by a CUPS restart.
                cmdresult = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & CInt(printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))) & " -E ; sleep 2 ; rccups restart", 63)
                ' The same command text is logged together with the returned result and commerror.
                updateserverlog("sudo /usr/sbin/lpadmin -p lpt" & CInt(printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))) & " -E ; sleep 2 ; rccups restart" & " - " & cmdresult & " / " & commerror)
                ' The list is redrawn before the prompt, so the user sees the printer's new state
                ' when asked about a test print.
                MainForm.drawprinterlist()
                MainForm.UseWaitCursor = False
                MainForm.Cursor = Cursors.Default
                MainForm.Refresh()
                holdresult = MsgBox("An attempt has been made to re-enable printer number " & CInt(printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))) & ". Would you like to send a test print?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Printers Enabled")
                If holdresult = MsgBoxResult.Yes Then
                    ' The printerlistforms flag for this row chooses which file is sent as the
                    ' test print.
                    If printerlistforms(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))) = True Then
                        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))) & " /usr/ibimg/ppd/ibformstest.pdf", 64)
                    Else
                        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(printerlistno(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))) & " /usr/ibcol/eng/pooh", 65)
                    End If
                End If
            End If
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 4) = "PJL1" Then
            'Print queue - edit printer for alerts
            If subopen = 1 Then Exit Sub
            subopen = 1
            PrintJobs.PRREF.Text = CInt(Microsoft.VisualBasic.Right(Me.Name, 3))
            PrintJobs.PRNO1.Text = Me.Text
            PrintJobs.setupscreen()
            PrintJobs.Show()
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 3) = "PJL" Then
            'Print queue - single line, select to delete
            If subopen = 1 Then Exit Sub
            ' The prompt names the printer taken from printjobprinter at this row.
            holdresult = MsgBox("Are you sure you would like to delete this print job from the queue of printer " & printjobprinter(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm Print Deletion")
            If holdresult = MsgBoxResult.Yes Then
                Me.UseWaitCursor = True
                Me.Cursor = Cursors.WaitCursor
                Me.Refresh()
                ' Single quotes are stripped from both values so they cannot close the quoted
                ' argument; printer 12 with job 345 gives cancel 'lpt12-345'.
                cmdresult = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/bin/cancel 'lpt" & Replace(printjobprinter(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))), "'", "") & "-" & Replace(printjobref(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))), "'", "") & "'; sleep 1", 66)
                updateserverlog("sudo /usr/bin/cancel 'lpt" & Replace(printjobprinter(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))), "'", "") & "-" & Replace(printjobref(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))), "'", "") & "'; sleep 1" & " - " & cmdresult & " / " & commerror)
                Me.UseWaitCursor = False
                Me.Cursor = Cursors.Default
                ' The queue is redrawn after the cancel so the removed job disappears from view.
                MainForm.drawprintjobs()
            End If
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 4) = "PSS5" Then
            'Job manager - select jobs to delete
            outcome = 0
            ' Each entry is keyed "printer-jobref" using the printer shown in PrintJobs.PRNO1; a
            ' status of 1 means delete and 0 means keep. A match flips the status.
            For z1 As Integer = 1 To printjobclearcount
                If printjobclearlist(z1) = PrintJobs.PRNO1.Text & "-" & printjobref(CInt(Microsoft.VisualBasic.Right(Me.Name, 3))) Then
                    outcome = 1
                    If printjobclearstatus(z1) = 0 Then
                        'Delete
                        Me.Text = "DELETE"
                        Me.BackColor = Drawing.Color.LightCoral
                        printjobclearstatus(z1) = 1
                    Else
                        'Keep
                        Me.Text = "KEEP"
                        Me.BackColor = Drawing.Color.PaleGreen
                        printjobclearstatus(z1) = 0
                    End If
                End If
            Next
            ' An unseen job is appended and marked delete, so successive double-clicks cycle
            ' DELETE, KEEP, DELETE; entries are toggled but never removed here.
            If outcome = 0 Then
                printjobclearcount += 1
                printjobclearlist(printjobclearcount) = PrintJobs.PRNO1.Text & "-" & printjobref(CInt(Microsoft.VisualBasic.Right(Me.Name, 3)))
                'Delete
                Me.Text = "DELETE"
                Me.BackColor = Drawing.Color.LightCoral
                printjobclearstatus(printjobclearcount) = 1
            End If
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 3) = "IPL" Then
            'IPs - Select a printer IP address
            If Microsoft.VisualBasic.Mid(Me.Name, 4, 1) = "1" Then
                'Check alert on if in use
                holdresult = MsgBox("This IP address has been registered as in use. Are you sure that this is your printer IP and you want to select it?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm IP")
                ' A fourth name character of "1" marks an in-use address, which needs confirmation
                ' first.
                If holdresult <> MsgBoxResult.Yes Then Exit Sub
            End If
            ' SourceForm "1" returns the address to NewPrinter; any other value returns it to
            ' EditPrinter.
            If IPSearch.SourceForm.Text = "1" Then
                'Coming from new printer
                NewPrinter.IPNO1.Text = IPSearch.lastip1.Text
                NewPrinter.IPNO2.Text = IPSearch.lastip2.Text
                NewPrinter.IPNO3.Text = IPSearch.lastip3.Text
                ' The last octet comes from the name suffix, so "042" gives 42, while the first
                ' three octets are taken from IPSearch.
                NewPrinter.IPNO4.Text = CInt(Microsoft.VisualBasic.Right(Me.Name, 3))
                NewPrinter.Show()
            Else
                EditPrinter.IPNO1.Text = IPSearch.lastip1.Text
                EditPrinter.IPNO2.Text = IPSearch.lastip2.Text
                EditPrinter.IPNO3.Text = IPSearch.lastip3.Text
                EditPrinter.IPNO4.Text = CInt(Microsoft.VisualBasic.Right(Me.Name, 3))
                EditPrinter.Show()
            End If
            ' IPSearch is closed only after the target form has been filled and shown.
            IPSearch.Close()
        ElseIf Microsoft.VisualBasic.Left(Me.Name, 12) = "MP_HELPINDEX" Then
            ' Help entries act on a single click, so a double-click does nothing more.
            Exit Sub
        End If
    End Sub

    Private Sub PanelText_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        ' Only help index lines have highlights; printer and job rows end in row numbers.
        If Microsoft.VisualBasic.Left(Me.Name, 12) <> "MP_HELPINDEX" Then Exit Sub
        ' The suffix stays a three-character string, so marker names must use the same zero
        ' padding, for example "MP_HELPINDEXON007".
        Dim whichone As String = Microsoft.VisualBasic.Right(Me.Name, 3)
        ' The matching marker is shown and every other MP_HELPINDEXON marker is hidden, so at most
        ' one is visible; other controls are left untouched.
        For Each cc As Control In HelpScreen.IndexPanel.Controls
            If cc.Name = "MP_HELPINDEXON" & whichone Then
                cc.Visible = True
            ElseIf Microsoft.VisualBasic.Left(cc.Name, 14) = "MP_HELPINDEXON" Then
                cc.Visible = False
            End If
        Next
    End Sub
End Class
