Imports System.IO
Imports System.Security.Cryptography
''' <summary>
''' Login form that reads the saved connection settings from the current user's registry and checks
''' the server address and SSH port. It prepares folders and printer description files on the server
''' over SSH, then hands over to MainForm through Timer1.
''' </summary>
Public Class LoginScreen
    ''' <summary>
    ''' Checks the form, stores the settings, then runs a fixed sequence of SSH commands. Each early
    ''' exit leaves the form open, with focus on the field to correct. It never opens MainForm
    ''' itself: it ends by setting the bar to 40 and starting Timer1, whose ticks read commerror to
    ''' decide the outcome. Every exit returns True, so the return value tells a caller nothing
    ''' about success.
    ''' </summary>
    Function dologin()
        Dim cmdresult As String
        Dim inparr As String()

        cmdresult = ""
        ' The four octet boxes are checked in order, and the first non-numeric one gets focus.
        ' There is no range test, so an entry such as 300 passes here.
        If IsNumeric(IPNO1.Text) = 0 Then
            MsgBox("Sorry, but this is not a valid entry for part of an IP address!", MsgBoxStyle.Exclamation, "Invalid Server IP")
            IPNO1.Focus()
            Return True
        End If
        If IsNumeric(IPNO2.Text) = 0 Then
            MsgBox("Sorry, but this is not a valid entry for part of an IP address!", MsgBoxStyle.Exclamation, "Invalid Server IP")
            IPNO2.Focus()
            Return True
        End If
        If IsNumeric(IPNO3.Text) = 0 Then
            MsgBox("Sorry, but this is not a valid entry for part of an IP address!", MsgBoxStyle.Exclamation, "Invalid Server IP")
            IPNO3.Focus()
            Return True
        End If
        If IsNumeric(IPNO4.Text) = 0 Then
            MsgBox("Sorry, but this is not a valid entry for part of an IP address!", MsgBoxStyle.Exclamation, "Invalid Server IP")
            IPNO4.Focus()
            Return True
        End If
        ' CInt normalises each box, so "007" is stored as 7. The address goes to the registry
        ' before the port and password are checked, so it is kept even when the login stops
        ' further on.
        serverip = CInt(IPNO1.Text) & "." & CInt(IPNO2.Text) & "." & CInt(IPNO3.Text) & "." & CInt(IPNO4.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverip", serverip)
        ' An empty or non-numeric port starts the same probe as MP_FINDPORT. It tries port 22
        ' first, then 2476, running the short command "l" on each, and commerror after each call
        ' decides whether that port worked. The first port that works is written into SSHPNO, so
        ' the check just below then passes.
        If IsNumeric(SSHPNO.Text) = 0 Then
            ProgressBar1.Value = 0
            WaitLabel.Text = "Please wait. Probing for SSH port"
            WaitLabel.Visible = True
            ProgressBar1.Visible = True
            Me.Refresh()
            ProgressBar1.Value = 33
            cmdresult = sendsshcmd(serverip, "22", RPASS.Text, "l", 39)
            If commerror = 0 Then
                SSHPNO.Text = "22"
            Else
                ProgressBar1.Value = 66

                cmdresult = sendsshcmd(serverip, "2476", RPASS.Text, "l", 40)
                ProgressBar1.Value = 100
                If commerror = 0 Then
                    SSHPNO.Text = "2476"
                Else
                    MsgBox("Sorry, but on that IP / Password it was not possible to establish an SSH connection on any of the normal ports! Please check the details and the log a call with Zalvavan Support if unable to proceed!", MsgBoxStyle.Critical, "Unable To Find SSH Port")
                End If
            End If
            ' Puts back the wait label text that the rest of the login sequence shows.
            WaitLabel.Visible = False
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
            WaitLabel.Text = "Please wait, loading system standard data."
        End If
        ' Reached with a non-numeric port only when the probe above found neither port.
        If IsNumeric(SSHPNO.Text) = 0 Then
            MsgBox("Sorry, but this is not a valid entry for the SSH port! You can try using the search option to locate if it is one of the standard ports.", MsgBoxStyle.Exclamation, "Invalid Server Port")
            SSHPNO.Focus()
            Return True
        End If
        serverport = SSHPNO.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverport", serverport)
        ' The save-password choice is stored before the empty-password check below, so it is kept
        ' even when the login stops for a missing password.
        If SAVEPASS.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "savepass", "1")
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "savepass", "0")
        End If
        ' An empty password only returns focus to its box, with no message.
        If RPASS.Text = "" Then
            RPASS.Focus()
            ButtonSave.Text = "Login"
            Return True
        End If
        serverpassword = RPASS.Text
        ' When the option is unticked, any stored password is overwritten with an empty string.
        If SAVEPASS.Checked = True Then
            ' The password is kept encrypted for this Windows user (DPAPI), not as plain text.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "password", Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(serverpassword), Nothing, DataProtectionScope.CurrentUser)))
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "password", "")
        End If
        Me.Refresh()
        WaitLabel.Visible = True
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ' Timer1_Tick resets both wait-cursor settings on success or on a commerror of 1.
        Me.UseWaitCursor = True
        Cursor = Cursors.WaitCursor
        Me.Refresh()
        ' The listing of /usr/ibimg filtered on "ppd" is empty when the ppd folder is missing. The
        ' parent folder is then checked and created in the same way, and both folders are given
        ' mode 777. Each sendsshcmd call here passes its own number as the last argument (19, 20,
        ' 21 and so on).
        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /usr/ibimg | grep ppd", 19)
        If cmdresult = "" Then
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /usr | grep ibimg", 20)
            If cmdresult = "" Then
                cmdresult = sendsshcmd(serverip, serverport, serverpassword, "mkdir /usr/ibimg", 21)
                cmdresult = sendsshcmd(serverip, serverport, serverpassword, "chmod 777 /usr/ibimg", 22)
            End If
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "mkdir /usr/ibimg/ppd", 23)
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "chmod 777 /usr/ibimg/ppd", 24)
        End If
        ' Uses the same check-and-create pattern for /usr/ibdata and its politmp subfolder.
        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /usr/ibdata | grep politmp", 25)
        If cmdresult = "" Then
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /usr | grep ibdata", 26)
            If cmdresult = "" Then
                cmdresult = sendsshcmd(serverip, serverport, serverpassword, "mkdir /usr/ibdata", 27)
                cmdresult = sendsshcmd(serverip, serverport, serverpassword, "chmod 777 /usr/ibdata", 28)
            End If
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "mkdir /usr/ibdata/politmp", 29)
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "chmod 777 /usr/ibdata/politmp", 30)
        End If
        ProgressBar1.Value = 10
        ' The archive is downloaded and unpacked only when the ppd folder holds no file whose name
        ' contains "ppd" other than a .tgz. The archive is deleted after extraction, so a later
        ' login finds the unpacked files and skips the download. wget -c resumes a partly
        ' downloaded file.
        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "cd /usr/ibimg/ppd; ls -1 --color=never | grep ppd | grep -v tgz", 31)
        If cmdresult = "" Then
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "cd /usr/ibimg/ppd; wget -c http://cdn.printerfiles.example/ppd/ibcosppd.tgz", 32)
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "cd /usr/ibimg/ppd; tar xvf ibcosppd.tgz", 33)
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "cd /usr/ibimg/ppd; rm ibcosppd.tgz", 34)
        End If
        ProgressBar1.Value = 20
        ' The test PDF is fetched separately, only when it is absent, and then given mode 777.
        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /usr/ibimg/ppd | grep ibformstest.pdf", 35)
        If cmdresult = "" Then
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "cd /usr/ibimg/ppd; wget -c http://cdn.printerfiles.example/ppd/ibformstest.pdf", 36)
            cmdresult = sendsshcmd(serverip, serverport, serverpassword, "chmod 777 /usr/ibimg/ppd/ibformstest.pdf", 37)
        End If
        ProgressBar1.Value = 30
        ' Dir with vbDirectory returns the folder name when the folder exists. Comparing in upper
        ' case makes the test ignore letter case.
        If UCase(Dir(localpath("c:\ibcosppd"), vbDirectory)) <> "IBCOSPPD" Then
            MkDir(localpath("c:\ibcosppd"))
        End If
        ' The full listing fills ppdname from index 1 up to ppdcount. ppdcount is reset first, so
        ' a repeated login rebuilds the list instead of adding to it. Lines are split on line
        ' feed, and empty lines are skipped.
        cmdresult = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /usr/ibimg/ppd", 38)
        ppdcount = 0
        If cmdresult <> "" Then
            inparr = Split(cmdresult, vbLf)
            For cnt = 0 To inparr.Length - 1
                If inparr(cnt) <> "" Then
                    ' Only names ending in "ppd" are counted, and the last four characters are cut
                    ' to keep the base name. So "laser.ppd" stores "laser", while "ibcosppd.tgz"
                    ' is skipped.
                    If Microsoft.VisualBasic.Right(inparr(cnt), 3) = "ppd" Then
                        ppdcount = ppdcount + 1
                        ppdname(ppdcount) = Strings.Left(inparr(cnt), Len(inparr(cnt)) - 4)
                    End If
                End If
            Next
        End If
        ' From here Timer1 takes the bar on from 40.
        ProgressBar1.Value = 40
        Timer1.Enabled = True
        Return True
    End Function
    ''' <summary>
    ''' Restores the saved settings into the form and sets setupsource. It is 0 when both address
    ''' and port are stored, 1 when no address is stored, and 11 when an address exists but no port.
    ''' It also applies the saved MainForm display options, makes sure the local log folder exists,
    ''' prunes old logs and sets today's log file names.
    ''' </summary>
    Private Sub LoginScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim qfile As String = ""
        Dim res1 As String = ""
        setupsource = 0
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverip", Nothing) Is Nothing Then
            setupsource = 1
        Else
            serverip = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverip", Nothing)
            ' The stored dotted address is cut at each dot in turn. For "aa.b.ccc.d", IPNO1 gets
            ' "aa" and res1 becomes "b.ccc.d". Then IPNO2 gets "b" and res1 becomes "ccc.d", until
            ' res1 holds only "d" for IPNO4.
            IPNO1.Text = Strings.Left(serverip, InStr(serverip, ".") - 1)
            res1 = Strings.Right(serverip, Len(serverip) - InStr(serverip, "."))
            IPNO2.Text = Strings.Left(res1, InStr(res1, ".") - 1)
            res1 = Strings.Right(res1, Len(res1) - InStr(res1, "."))
            IPNO3.Text = Strings.Left(res1, InStr(res1, ".") - 1)
            res1 = Strings.Right(res1, Len(res1) - InStr(res1, "."))
            IPNO4.Text = res1
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverport", Nothing) Is Nothing Then
            ' setupsource 1 is kept when it is already set, so a missing address takes priority
            ' over a missing port.
            If setupsource = 0 Then
                setupsource = 11
            End If
        Else
            serverport = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverport", Nothing)
            SSHPNO.Text = serverport
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "savepass", Nothing) Is Nothing Then
            RPASS.Text = ""
            SAVEPASS.Checked = False
        Else
            res1 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "savepass", Nothing)
            If res1 = "1" Then
                SAVEPASS.Checked = True
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "password", Nothing) Is Nothing Then
                    RPASS.Text = ""
                Else
                    ' Decrypts with DPAPI under the current user, which reverses the save in
                    ' dologin.
                    res1 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "password", Nothing)
                    ' A value that does not decrypt for this user, such as a password saved as
                    ' plain text by an earlier version, leaves the box empty.
                    Try
                        RPASS.Text = System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(res1), Nothing, DataProtectionScope.CurrentUser))
                    Catch ex As Exception
                        RPASS.Text = ""
                    End Try
                End If
            Else
                RPASS.Text = ""
                SAVEPASS.Checked = False
            End If
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "screensize", Nothing) Is Nothing Then
            scrsize = "0"
        Else
            scrsize = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "screensize", Nothing)
            ' A screen size of "1" maximises MainForm before it is shown, and DoEvents lets that
            ' change be processed.
            If scrsize = "1" Then
                MainForm.WindowState = FormWindowState.Maximized
                Application.DoEvents()
            End If
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "listview", Nothing) Is Nothing Then
            listvw = "0"
            MainForm.Button6PageListing.Text = "Page Listing : OFF"
        Else
            listvw = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "listview", Nothing)
            ' A stored "0" hides MainForm's page label and its four paging buttons, and any other
            ' stored value shows them. When nothing is stored, only the button text is set and
            ' those controls keep their current visibility.
            If listvw = "0" Then
                MainForm.Button6PageListing.Text = "Page Listing : OFF"
                MainForm.PageLabel.Visible = False
                MainForm.MP_FirstPage.Visible = False
                MainForm.MP_PreviousPage.Visible = False
                MainForm.MP_NextPage.Visible = False
                MainForm.MP_LastPage.Visible = False
            Else
                MainForm.Button6PageListing.Text = "Page Listing : ON"
                MainForm.PageLabel.Visible = True
                MainForm.MP_FirstPage.Visible = True
                MainForm.MP_PreviousPage.Visible = True
                MainForm.MP_NextPage.Visible = True
                MainForm.MP_LastPage.Visible = True
            End If
        End If
        Me.Text = "Zalvavan System Printer Maintenance v" & version
        MainForm.Text = "Zalvavan System Printer Maintenance v" & version
        ' Without a complete saved setup, the form shows the port finder and labels the button
        ' Save instead of Login.
        If setupsource = 1 Or setupsource = 11 Then
            MP_FINDPORT.Visible = True
            WaitLabel.Visible = False
            ProgressBar1.Visible = False
            ButtonSave.Text = "Save"
        End If
        If Directory.Exists(localpath("C:\POLI")) = False Then
            IO.Directory.CreateDirectory(localpath("C:\POLI"))
        End If
        ' Keeps about seven days of logs. qfile is the date seven days back as yyyyMMdd, and any
        ' file starting with log. is deleted when the eight characters after "log." sort before
        ' it. Both sides are fixed-width digit strings, so text order matches date order.
        qfile = Format(DateAdd(DateInterval.Day, -7, DateTime.Now), "yyyyMMdd")
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(localpath("C:\POLI"))
            If Strings.Left(foundFile, Len(localpath("C:\POLI\log."))) = localpath("C:\POLI\log.") Then
                If Mid(foundFile, Len(localpath("C:\POLI\log.")) + 1, 8) < qfile Then
                    My.Computer.FileSystem.DeleteFile(foundFile)
                End If
            End If
        Next
        ' logfilename1 names one log per day, and logfilename2 names one per minute of start-up.
        logfilename1 = "log." & Format(DateTime.Now, "yyyyMMdd") & ".txt"
        logfilename2 = "log." & Format(DateTime.Now, "yyyyMMddHHmm") & ".txt"
        updatesyslog("PROGRAM STARTED", "")
        MP_HELP.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Starts once dologin enables it with the bar at 40. The first tick brings the bar to 50 and
    ''' the second to 60, which is over 50. That stops the timer and, when commerror is 0, shows
    ''' MainForm and hides this form. drawprinterlist is called on that tick whatever commerror
    ''' holds.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' commerror still holds the result of the login's last SSH command.
        ProgressBar1.Value = ProgressBar1.Value + 10
        If ProgressBar1.Value > 50 Then
            Timer1.Enabled = False
            If commerror = 0 Then
                Me.UseWaitCursor = False
                Me.Cursor = Cursors.Default
                Me.Refresh()
                MainForm.Show()
                Me.Hide()
                ProgressBar1.Value = 0
            End If
            MainForm.drawprinterlist()
        End If
        ' A commerror of 1 is caught on the first tick, at 50, before the success branch can run.
        ' It stops the timer and puts the form back into its setup state. Any other nonzero value
        ' gives no message: the timer stops at 60 and MainForm is not shown.
        If commerror = 1 Then
            Timer1.Enabled = False
            MsgBox("Sorry, but there is an issue connecting on the details provided. Please check and retry.", MsgBoxStyle.Exclamation, "Unable To Connect")
            MP_FINDPORT.Visible = True
            WaitLabel.Visible = False
            ProgressBar1.Visible = False
            ButtonSave.Text = "Save"
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' The return value of dologin is not used.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        dologin()
    End Sub

    ''' <summary>
    ''' Helps the user type an address across the four boxes. A dot typed after at least one
    ''' character, or a third character, moves focus to the next box, and non-numeric text is
    ''' cleared. Trimming the dot sets Text, which runs this handler again for "12" with no focus
    ''' change. The outer call then moves focus, so "12." ends as "12" with focus in IPNO2. A lone
    ''' "." is not trimmed and is cleared by the numeric test.
    ''' </summary>
    Private Sub IPNO1_TextChanged(sender As Object, e As EventArgs) Handles IPNO1.TextChanged
        Dim okay As Integer = 0
        If IPNO1.Text = "" Then
            Exit Sub
        End If
        If Microsoft.VisualBasic.Right(IPNO1.Text, 1) = "." And Len(IPNO1.Text) > 1 Then
            okay = 1
            IPNO1.Text = Strings.Left(IPNO1.Text, Len(IPNO1.Text) - 1)
            IPNO1.Refresh()
        End If
        If IsNumeric(IPNO1.Text) = 0 Then
            IPNO1.Text = ""
        ElseIf Len(IPNO1.Text) = 3 Then
            okay = 1
        End If
        If okay = 1 Then
            IPNO2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When setupsource is 2, the form is reset to Login mode and control goes back to MainForm.
    ''' Any other value ends the whole application with End.
    ''' </summary>
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        If setupsource = 2 Then
            MP_FINDPORT.Visible = False
            WaitLabel.Visible = True
            ProgressBar1.Visible = True
            ButtonSave.Text = "Login"
            ProgressBar1.Value = 0
            MainForm.Show()
            Me.Hide()
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Works the same as IPNO1_TextChanged, moving focus to IPNO3.
    ''' </summary>
    Private Sub IPNO2_TextChanged(sender As Object, e As EventArgs) Handles IPNO2.TextChanged
        Dim okay As Integer = 0
        If IPNO2.Text = "" Then
            Exit Sub
        End If
        If Microsoft.VisualBasic.Right(IPNO2.Text, 1) = "." And Len(IPNO2.Text) > 1 Then
            okay = 1
            IPNO2.Text = Strings.Left(IPNO2.Text, Len(IPNO2.Text) - 1)
            IPNO2.Refresh()
        End If
        If IsNumeric(IPNO2.Text) = 0 Then
            IPNO2.Text = ""
        ElseIf Len(IPNO2.Text) = 3 Then
            okay = 1
        End If
        If okay = 1 Then
            IPNO3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works the same as IPNO1_TextChanged, moving focus to IPNO4.
    ''' </summary>
    Private Sub IPNO3_TextChanged(sender As Object, e As EventArgs) Handles IPNO3.TextChanged
        Dim okay As Integer = 0
        If IPNO3.Text = "" Then
            Exit Sub
        End If
        If Microsoft.VisualBasic.Right(IPNO3.Text, 1) = "." And Len(IPNO3.Text) > 1 Then
            okay = 1
            IPNO3.Text = Strings.Left(IPNO3.Text, Len(IPNO3.Text) - 1)
            IPNO3.Refresh()
        End If
        If IsNumeric(IPNO3.Text) = 0 Then
            IPNO3.Text = ""
        ElseIf Len(IPNO3.Text) = 3 Then
            okay = 1
        End If
        If okay = 1 Then
            IPNO4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The last box has no dot handling, and three characters move focus to the SSH port box.
    ''' </summary>
    Private Sub IPNO4_TextChanged(sender As Object, e As EventArgs) Handles IPNO4.TextChanged
        Dim okay As Integer = 0
        If IPNO4.Text = "" Then
            Exit Sub
        End If
        If IsNumeric(IPNO4.Text) = 0 Then
            IPNO4.Text = ""
        ElseIf Len(IPNO4.Text) = 3 Then
            okay = 1
        End If
        If okay = 1 Then
            SSHPNO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Places focus by setupsource: the first octet when no address was saved, and the port box
    ''' when only the port is missing. Otherwise it enables password entry and focuses Login when a
    ''' saved password was filled in.
    ''' </summary>
    Private Sub LoginScreen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        If setupsource = 1 Then
            IPNO1.Focus()
        ElseIf setupsource = 11 Then
            SSHPNO.Focus()
        Else
            RPASS.Enabled = True
            ButtonSave.Visible = True
            ButtonClose.Visible = True
            If RPASS.Text <> "" Then
                ButtonSave.Focus()
            Else
                RPASS.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the SSH port without logging in. Every octet must be numeric, the address must answer
    ''' a ping within 1000 ms, and a password is required. Then the same 22-then-2476 probe as in
    ''' dologin runs. Unlike dologin, this saves nothing to the registry and only fills SSHPNO.
    ''' </summary>
    Private Sub MP_FINDPORT_Click(sender As Object, e As EventArgs) Handles MP_FINDPORT.Click
        Dim cmdresult As String
        Dim tipserver As String
        Dim inpnum As Integer
        tipserver = ""

        cmdresult = ""
        inpnum = 0
        If IsNumeric(IPNO1.Text) = 0 Then
            inpnum = 1
        End If
        If IsNumeric(IPNO2.Text) = 0 Then
            inpnum = 1
        End If
        If IsNumeric(IPNO3.Text) = 0 Then
            inpnum = 1
        End If
        If IsNumeric(IPNO4.Text) = 0 Then
            inpnum = 1
        End If
        If inpnum = 1 Then
            MsgBox("Sorry, there does not seem to be a valid IP address. Please check.", MsgBoxStyle.Critical, "Invalid IP")
            Exit Sub
        End If
        tipserver = CInt(IPNO1.Text) & "." & CInt(IPNO2.Text) & "." & CInt(IPNO3.Text) & "." & CInt(IPNO4.Text)
        If My.Computer.Network.Ping(tipserver, 1000) = 0 Then
            MsgBox("Sorry, there is no response for the IP for the Gold Linux server (" & tipserver & "). Please check.", MsgBoxStyle.Critical, "IP Not Responding")
            Exit Sub
        End If
        If RPASS.Text = "" Then
            MsgBox("Sorry, but you must supply the server root password in order to scan for the SSH port.", MsgBoxStyle.Critical, "Missing Root Password")
            Exit Sub
        End If
        ProgressBar1.Value = 0
        WaitLabel.Text = "Please wait. Probing for SSH port"
        WaitLabel.Visible = True
        ProgressBar1.Visible = True
        Me.Refresh()
        ProgressBar1.Value = 33
        cmdresult = sendsshcmd(tipserver, "22", RPASS.Text, "l", 39)
        If commerror = 0 Then
            SSHPNO.Text = "22"
        Else
            ProgressBar1.Value = 66
            cmdresult = sendsshcmd(tipserver, "2476", RPASS.Text, "l", 40)
            ProgressBar1.Value = 100
            If commerror = 0 Then
                SSHPNO.Text = "2476"
            Else
                MsgBox("Sorry, but on that IP / Password it was not possible to establish an SSH connection on any of the normal ports! Please check the details and the log a call with Zalvavan Support if unable to proceed!", MsgBoxStyle.Critical, "Unable To Find SSH Port")
            End If
        End If
        WaitLabel.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        WaitLabel.Text = "Please wait, loading system standard data."
    End Sub

    ''' <summary>
    ''' Enter (character 13) in the password box starts the login, but only when the box is not
    ''' empty.
    ''' </summary>
    Private Sub RPASS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RPASS.KeyPress
        If e.KeyChar = Chr(13) Then
            If RPASS.Text <> "" Then
                dologin()
            End If
        End If
    End Sub

    Private Sub MP_HELP_Click(sender As Object, e As EventArgs) Handles MP_HELP.Click
        HelpScreen.HELPREF.Text = "1"
        HelpScreen.setupscreen()
        HelpScreen.Show()
    End Sub

    ''' <summary>
    ''' Keeps the check box caption in step with its state, showing Yes or No.
    ''' </summary>
    Private Sub SAVEPASS_CheckedChanged(sender As Object, e As EventArgs) Handles SAVEPASS.CheckedChanged
        If SAVEPASS.Checked = True Then
            SAVEPASS.Text = "Yes"
        Else
            SAVEPASS.Text = "No"
        End If
    End Sub
End Class
