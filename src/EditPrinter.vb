Public Class EditPrinter
    ' The destination as read from the server, and the part after the port (such as
    ' /Office_FORMS), which a save keeps.
    Dim olddest As String = ""
    Dim destpath As String = ""

    ''' <summary>
    ''' Fills the screen from row PRREF of the printer arrays. A socket://IP:PORT/path destination
    ''' fills the IP boxes and port; any other destination leaves them empty.
    ''' </summary>
    Public Function setupscreen()
        Dim hostport, octets As String()
        Dim prrow As Integer = CInt(PRREF.Text)

        olddest = Trim(Replace(printerlistdest(prrow), vbLf, ""))
        destpath = ""
        IPNO1.Text = ""
        IPNO2.Text = ""
        IPNO3.Text = ""
        IPNO4.Text = ""
        NETPORT.Text = ""
        If Strings.Left(olddest, 9) = "socket://" Then
            hostport = Split(Mid(olddest, 10), "/", 2)
            If hostport.Length > 1 Then
                destpath = "/" & hostport(1)
            End If
            hostport = Split(hostport(0), ":")
            If hostport.Length > 1 Then
                NETPORT.Text = hostport(1)
            End If
            octets = Split(hostport(0), ".")
            If octets.Length = 4 Then
                IPNO1.Text = octets(0)
                IPNO2.Text = octets(1)
                IPNO3.Text = octets(2)
                IPNO4.Text = octets(3)
            End If
        End If

        If printerlistforms(prrow) = True Then
            PRFORMS.Text = "Yes"
            PRFORMS.BackColor = Color.LightBlue
        Else
            PRFORMS.Text = "No"
            PRFORMS.BackColor = Color.LightGray
        End If
        MP_COPYDRI.Visible = printerlistforms(prrow)
        If printerliststatus(prrow) = 0 Then
            PRSTATUS.Text = "Enabled"
            PRSTATUS.BackColor = Color.PaleGreen
        Else
            PRSTATUS.Text = "Disabled"
            PRSTATUS.BackColor = Color.LightCoral
        End If

        MP_HELP.Cursor = Cursors.Hand
        MP_NEWIP.Cursor = Cursors.Hand
        MP_COPYDRI.Cursor = Cursors.Hand
        Return True
    End Function

    ''' <summary>
    ''' Returns 1 if any octet is empty, non-numeric or out of range, and 0 otherwise, with the
    ''' ranges of NewPrinter.checkip: 1 to 254, and 0 to 254 for octets 2 and 3.
    ''' </summary>
    Public Function checkip()
        Dim ipfailed As Integer = 0
        For Each ipbox As TextBox In {IPNO1, IPNO2, IPNO3, IPNO4}
            If IsNumeric(ipbox.Text) = False Then
                ipfailed = 1
            ElseIf CInt(ipbox.Text) < IIf(ipbox Is IPNO2 Or ipbox Is IPNO3, 0, 1) Or CInt(ipbox.Text) > 254 Then
                ipfailed = 1
            End If
        Next
        Return ipfailed
    End Function

    ''' <summary>
    ''' Writes one entry to the server log: logtype 1 for a changed address (logdetail is the new
    ''' destination), 2 for a deleted printer.
    ''' </summary>
    Public Function updatelogs(ByVal logtype As Integer, ByVal logdetail As String)
        Select Case logtype
            Case 1
                updateserverlog("Printer " & CInt(PRNO1.Text) & " address changed." & vbLf & "   Old      : " & olddest & vbLf & "   New      : " & logdetail)
            Case 2
                updateserverlog("Printer " & CInt(PRNO1.Text) & " deleted." & vbLf & "   Dest     : " & olddest)
        End Select
        Return True
    End Function

    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        Dim newdest, retval As String

        If checkip() = 1 Then
            MsgBox("Sorry, but you do not seem to have entered a valid IP for this printer!", vbExclamation, "Invalid IP")
            IPNO1.Focus()
            Exit Sub
        End If
        If NETPORT.Text = "" Or IsNumeric(NETPORT.Text) = False Then
            NETPORT.Text = "9100"
        End If

        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        newdest = "socket://" & CInt(IPNO1.Text) & "." & CInt(IPNO2.Text) & "." & CInt(IPNO3.Text) & "." & CInt(IPNO4.Text) & ":" & CInt(NETPORT.Text) & destpath
        retval = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & CInt(PRNO1.Text) & " -v '" & Replace(newdest, "'", "'\''") & "'", 73)
        updatelogs(1, newdest)
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default

        Me.Hide()
        LoginScreen.ProgressBar1.Value = 0
        subopen = 0
        MainForm.drawprinterlist()
        Me.Close()
    End Sub

    Private Sub ButtonDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelete.Click
        ' Confirm asks for the admin password, runs the command and closes this form; its Cancel
        ' shows this form again.
        Confirm.SOURCEREF.Text = "1"
        Confirm.SOURCECMD.Text = "sudo /usr/sbin/lpadmin -x lpt" & CInt(PRNO1.Text)
        Confirm.Show()
        Me.Hide()
    End Sub

    Private Sub MP_COPYDRI_Click(sender As System.Object, e As System.EventArgs) Handles MP_COPYDRI.Click
        ' NewPrinter copies /etc/cups/ppd/lptN.ppd for its new printers when PRCOPYNO is set.
        NewPrinter.setupscreen(2)
        NewPrinter.PRCOPYNO.Text = CInt(PRNO1.Text)
        NewPrinter.COPYPR_DRI_L.Text = NewPrinter.COPYPR_DRI_L.Text & CInt(PRNO1.Text)
        NewPrinter.COPYPR_DRI_L.Visible = True
        Me.Close()
        NewPrinter.Show()
    End Sub

    Private Sub MP_NEWIP_Click(sender As System.Object, e As System.EventArgs) Handles MP_NEWIP.Click
        IPSearch.SourceForm.Text = "2"
        IPSearch.setupscreen()
        IPSearch.Show()
        ' Hidden, not closed, so the entered values remain while IPSearch is open.
        Me.Hide()
    End Sub

    Private Sub MP_HELP_Click(sender As System.Object, e As System.EventArgs) Handles MP_HELP.Click
        If printerlistforms(CInt(PRREF.Text)) = True Then
            HelpScreen.HELPREF.Text = "13"
        Else
            HelpScreen.HELPREF.Text = "12"
        End If
        HelpScreen.setupscreen()
        HelpScreen.Show()
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        subopen = 0
        Me.Close()
    End Sub

    Private Sub EditPrinter_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        subopen = 0
    End Sub
End Class
