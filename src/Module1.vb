' Holds the shared state and helpers for a desktop tool that watches and manages print queues on a
' remote server over SSH. sendsshcmd opens a session, runs one shell command and returns its
' combined output. getprinterlist and getprinterjobs build lpstat commands, pass them through it,
' and parse the text into module-level parallel arrays indexed from 1. The SFTP helpers move files
' between a local folder and the server's temporary folder. Every SSH helper clears commerror on
' entry and sets it to 1 from its error handler, so callers check commerror after each call;
' updatesyslog records each command in two local logs.
Imports System.IO
Imports System.Net

Imports Renci.SshNet


Module Module1

    'Version Number
    Public version As String = "1.0.2"

    'Server Settings
    Public serverip, serverport, serverpassword As String

    'Printer Admin User Name
    Public prtadminname As String = "lpadmin"
    Public ppdname(100) As String
    Public ppdcount As Integer

    ''' <summary>
    ''' printercount and the printerlist arrays run in parallel. After getprinterlist, slots 1 to
    ''' printercount each describe one queue, sorted by a three-digit queue-number prefix.
    ''' </summary>
    Public printercount As Integer = 0
    Public printerlist(999), printerlistno(999) As String
    Public printerlistnet(999), printerlistforms(999) As Boolean
    Public printerlistdest(999) As String
    ''' <summary>
    ''' printerliststatus is 1 when lpstat reports the queue disabled and 0 otherwise;
    ''' printerlistjobs counts that queue's pending jobs.
    ''' </summary>
    Public printerliststatus(999), printerlistjobs(999) As Integer

    ''' <summary>
    ''' printerjobcount and the printjob arrays are filled by getprinterjobs with the same 1-based
    ''' layout; the date parts stay as the text tokens lpstat printed.
    ''' </summary>
    Public printerjobcount As Integer = 0
    Public printerjoblist(999) As String
    Public printjobprinter(999), printjobref(999), printjobowner(999), printjobsize(999), printjobclearlist(999), printjobclearstatus(999) As String
    Public printjobweekday(999), printjobmonth(999), printjobday(999), printjobtime(999), printjobyear(999) As String
    ''' <summary>
    ''' Set to 1 when the job's date lies more than 24 hours back, otherwise 0.
    ''' </summary>
    Public printjoboverdue(999) As Integer
    Public newprinterno(999) As String
    ''' <summary>
    ''' Each SSH or SFTP helper resets commerror to 0 on entry and its error handler sets it to 1,
    ''' so it reflects only the latest call.
    ''' </summary>
    Public newprintercount, printjobclearcount, commerror, setupsource As Integer

    ''' <summary>
    ''' File names, inside the C:\POLI\ folder mapped by localpath, that updatesyslog appends every
    ''' entry to. Both are used as they stand, so they need values before the first logged call.
    ''' </summary>
    Public logfilename1 As String
    Public logfilename2 As String

    ''' <summary>
    ''' Native Windows calls used by getmacaddress: inet_addr packs dotted address text into an
    ''' integer, SendARP asks for the hardware address, and CopyMemory copies its bytes out.
    ''' </summary>
    Private Declare Function inet_addr Lib "wsock32.dll" (ByVal s As String) As Integer
    Private Declare Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, ByRef pMACAddr As Long, ByRef PhyAddrLen As Integer) As Integer
    Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef dst As Byte, ByRef src As Long, ByVal bcount As Integer)

    'Check Functions
    Public scrsize As String
    ''' <summary>
    ''' widthadj is the extra width that redrawprinterpanel spreads across its columns; a negative
    ''' value also selects the smaller font. formready must be nonzero before that routine lays
    ''' anything out.
    ''' </summary>
    Public listlen As Integer
    Public listvw As String
    Public widthadj As Integer
    Public heightadj As Integer
    Public formready, subopen As Integer


    ''' <summary>
    ''' Each call opens a new password-authenticated session as prtadminname, runs cmdstring, and
    ''' returns standard output followed by standard error. A remote command that fails but still
    ''' runs therefore returns its error text with commerror left at 0. Each command and its output
    ''' is appended to the local logs.
    ''' </summary>
    Function sendsshcmd(srvip As String, srvport As String, srvpass As String, cmdstring As String, callno As Integer)
        Dim commout As String
        Dim commCmd As SshCommand
        Dim ConInfo As ConnectionInfo
        Dim sshclient As SshClient
        Dim authMethods(0) As AuthenticationMethod


        ' Only an exception while connecting or running sets this back to 1.
        commerror = 0
        On Error GoTo endofsub

        authMethods(0) = New PasswordAuthenticationMethod(prtadminname, srvpass)
        ' srvport is passed as text and converted to the numeric port implicitly; text that is not
        ' a number raises an error that lands in endofsub.
        ConInfo = New ConnectionInfo(srvip, srvport, prtadminname, authMethods)


        sshclient = New SshClient(ConInfo)
        commout = ""

        Using (sshclient)
            sshclient.Connect()
            commCmd = sshclient.RunCommand(cmdstring)
            ' Concatenating both streams means callers test the text itself, as getprinterlist
            ' does when it looks for "device for".
            commout = commCmd.Result & commCmd.Error
            sshclient.Disconnect()
        End Using

        updatesyslog(cmdstring, commout)

        ' The Return sits above the label so that the success path never runs the error block.
        Return commout

' Any runtime error lands here. The function then ends without a Return, so the caller receives
' Nothing and commerror is 1.
endofsub:
        updatesyslog("sendsshcmd: " & cmdstring, "Error : " & Err.Number & " " & Err.Description)
        commerror = 1
    End Function

    ''' <summary>
    ''' Uploads one local file to /usr/ibdata/politmp/ on the server under the same name. The file
    ''' comes from the main local folder when fileloc is 1 and from its std subfolder otherwise. On
    ''' success, the file name is logged with an empty output; on failure, the error is logged and
    ''' commerror is set.
    ''' </summary>
    Function sendsshfiles(srvip As String, srvport As String, srvpass As String, filenam As String, fileloc As Integer)
        Dim commout As String
        Dim sourceloc, targetloc As String
        commerror = 0
        On Error GoTo endofsub



        commout = ""
        If fileloc = 1 Then
            sourceloc = localpath("c:\ibcosppd\")
        Else
            sourceloc = localpath("c:\ibcosppd\std\")
        End If
        Using client = New Renci.SshNet.SftpClient(srvip, CInt(srvport), prtadminname, srvpass)
            client.Connect()
            targetloc = "/usr/ibdata/politmp/" & filenam
            ' The whole file is read into the stream's buffer. SetLength sizes the buffer first
            ' and leaves Position at 0, so UploadFile sends from the first byte.
            Using s = New MemoryStream()
                Using f = File.OpenRead(sourceloc & filenam)
                    s.SetLength(f.Length)
                    f.Read(s.GetBuffer, 0, f.Length)
                End Using
                client.UploadFile(s, targetloc)
                s.Close()
            End Using
            client.Disconnect()

        End Using

        updatesyslog(filenam, commout)

        Return commout

endofsub:
        updatesyslog("sendsshcmd: " & filenam, "Error : " & Err.Number & " " & Err.Description & " (" & commout & ")")
        commerror = 1
    End Function

    ''' <summary>
    ''' Same upload as sendsshfiles, except that a successful transfer is not written to the local
    ''' logs.
    ''' </summary>
    Function sendsshfilesstd(srvip As String, srvport As String, srvpass As String, filenam As String, fileloc As Integer)
        Dim commout As String
        Dim sourceloc, targetloc As String
        commerror = 0
        On Error GoTo endofsub


        commout = ""
        If fileloc = 1 Then
            sourceloc = localpath("c:\ibcosppd\")
        Else
            sourceloc = localpath("c:\ibcosppd\std\")
        End If
        Using client = New Renci.SshNet.SftpClient(srvip, CInt(srvport), prtadminname, srvpass)
            client.Connect()
            targetloc = "/usr/ibdata/politmp/" & filenam
            Using s = New MemoryStream()
                Using f = File.OpenRead(sourceloc & filenam)
                    s.SetLength(f.Length)
                    f.Read(s.GetBuffer, 0, f.Length)
                End Using
                client.UploadFile(s, targetloc)
                s.Close()
            End Using
            client.Disconnect()

        End Using

        Return commout

endofsub:
        updatesyslog("sendsshfilesstd: " & filenam, "Error : " & Err.Number & " " & Err.Description & " (" & commout & ")")
        commerror = 1
    End Function

    ''' <summary>
    ''' Downloads the fixed remote file ibformstest.pdf from the temporary folder into memory and
    ''' writes it to d:\file.pdf, mapped by localpath. filenam appears only in the error log entry.
    ''' </summary>
    Function getsshfilesstd(srvip As String, srvport As String, srvpass As String, filenam As String, fileloc As Integer)
        Dim commout As String

        Dim sourceloc, targetloc As String
        commerror = 0
        On Error GoTo endofsub


        commout = ""
        If fileloc = 1 Then
            sourceloc = localpath("c:\ibcosppd\")
        Else
            sourceloc = localpath("c:\ibcosppd\std\")
        End If
        Using client = New Renci.SshNet.SftpClient(srvip, CInt(srvport), prtadminname, srvpass)
            client.Connect()
            targetloc = "/usr/ibdata/politmp/ibformstest.pdf"
            Dim s = New MemoryStream()
            client.DownloadFile(targetloc, s, Nothing)
            ' FileMode.Create replaces any file already at that path.
            Using fs = New System.IO.FileStream(localpath("d:\file.pdf"), FileMode.Create, FileAccess.Write)
                s.WriteTo(fs)
            End Using
            s.Close()
            client.Disconnect()

        End Using

        Return commout

endofsub:
        updatesyslog("getsshfilesstd: " & filenam, "Error : " & Err.Number & " " & Err.Description & " (" & commout & ")")
        commerror = 1
    End Function


    ''' <summary>
    ''' Walks every address in this machine's host entry and keeps the last IPv4 one. With several
    ''' adapters, the result is the one listed last; with none, it is the empty string.
    ''' </summary>
    Public Function GetIPv4Address() As String
        GetIPv4Address = String.Empty
        Dim strHostName As String = System.Net.Dns.GetHostName()
        Dim iphe As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(strHostName)
        For Each ipheal As System.Net.IPAddress In iphe.AddressList
            If ipheal.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                GetIPv4Address = ipheal.ToString()
            End If
        Next
    End Function
    ''' <summary>
    ''' Appends a framed entry to the shared log on the server through sendsshcmd: a separator, the
    ''' date, this PC's IPv4 address and name, the details, and a closing separator. It returns True
    ''' whether or not the SSH call succeeded.
    ''' </summary>
    Public Function updateserverlog(ByVal logstring As String)
        Dim separatorline, dateline, logstring1, logstring2, allstring As String
        separatorline = ""
        dateline = ""
        logstring1 = ""
        allstring = ""
        logstring2 = ""
        separatorline = "#############################################################"
        dateline = "Date : " & Format(DateTime.Now, "dd-MMM-yyyy HH:mm")
        logstring1 = "User IP : " & GetIPv4Address() & " PC Name :" & Dns.GetHostName()

        ' The whole block is wrapped in single quotes, so the shell hands it to echo as one
        ' argument with its line breaks kept. Each quote inside logstring becomes '\'' (close,
        ' escaped quote, reopen); for example, it's is sent as it'\''s.
        allstring = "'" + separatorline + Chr(10) _
            + dateline + Chr(10) _
            + logstring1 + Chr(10) _
            + "Details : " + Chr(10) + Chr(10) + Replace(logstring, "'", "'\''") + Chr(10) _
            + separatorline + Chr(10) + "'"


        logstring2 = sendsshcmd(serverip, serverport, serverpassword, "echo " & allstring & " >>/usr/ibdata/politmp/zalvavanPOLI.log", 41)

        Return True
    End Function

    ''' <summary>
    ''' Writes three pieces to each local log file: a CMD line, a RETURN line followed by the
    ''' output, and a blank line, all stamped to the minute. WriteAllText with append set to True
    ''' creates a missing file. Every SSH helper calls this, on success and on error.
    ''' </summary>
    Public Function updatesyslog(cmdstring As String, logstring As String) As String
        Dim logstring1, logstring2 As String
        logstring1 = ""
        logstring2 = ""
        logstring1 = Format(DateTime.Now, "yyyy-MM-dd HH:mm") & " CMD: " & cmdstring & Chr(13) + Chr(10)
        logstring2 = Format(DateTime.Now, "yyyy-MM-dd HH:mm") & " RETURN: " & Chr(13) + Chr(10) + logstring + Chr(13) + Chr(10)

        My.Computer.FileSystem.WriteAllText(localpath("C:\POLI\") & logfilename1, logstring1, True)
        My.Computer.FileSystem.WriteAllText(localpath("C:\POLI\") & logfilename1, logstring2, True)
        My.Computer.FileSystem.WriteAllText(localpath("C:\POLI\") & logfilename1, Chr(13) + Chr(10), True)

        My.Computer.FileSystem.WriteAllText(localpath("C:\POLI\") & logfilename2, logstring1, True)
        My.Computer.FileSystem.WriteAllText(localpath("C:\POLI\") & logfilename2, logstring2, True)
        My.Computer.FileSystem.WriteAllText(localpath("C:\POLI\") & logfilename2, Chr(13) + Chr(10), True)

        Return True
    End Function


    ''' <summary>
    ''' Returns a Windows path as written on Windows. Elsewhere the same path lies under the user's
    ''' home folder, with the drive letter kept as a folder: C:\POLI\ gives ~/C/POLI/.
    ''' </summary>
    Public Function localpath(ByVal winpath As String) As String
        ' The directory separator tells Windows apart from other systems. Mid(winpath, 3) drops
        ' the first two characters, so winpath must start with a drive letter and colon.
        If Path.DirectorySeparatorChar = "\" Then Return winpath
        Return Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/" & Left(winpath, 1) & Replace(Mid(winpath, 3), "\", "/")
    End Function

    ''' <summary>
    ''' Opens a web address in the desktop's browser: by shell execute on Windows, through xdg-open
    ''' elsewhere, where Mono's shell execute of an address fails.
    ''' </summary>
    Public Sub openweb(ByVal address As String)
        If Path.DirectorySeparatorChar = "\" Then
            Process.Start(address)
        Else
            Process.Start("xdg-open", address)
        End If
    End Sub

    ''' <summary>
    ''' Empties parent as Controls.Clear does and disposes the controls taken out, so a list that
    ''' is drawn again frees the window handles of its old rows.
    ''' </summary>
    Public Sub clearcontrols(ByVal parent As Control)
        ' ToArray takes a snapshot first, because disposing a child also removes it from
        ' parent.Controls, which would change the collection during enumeration.
        For Each c As Control In parent.Controls.Cast(Of Control)().ToArray()
            c.Dispose()
        Next
        parent.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Looks only at direct children of parent, by exact name, and stops at the first match.
    ''' </summary>
    Function CntrlExistsIn(ByVal ctrlName As String, ByVal parent As Control) As Boolean
        Dim exists As Boolean = False
        For Each c As Control In parent.Controls
            If c.Name = ctrlName Then
                exists = True
                Exit For
            End If
        Next
        Return exists
    End Function
    Public Function getmacaddress(passedIP As String)
        ' Declared with seven bytes; only 0 to 5 are filled and read.
        Dim macaddr(6) As Byte
        Dim le As Short
        Dim macbuf As Integer
        ' Eight bytes, so the six that SendARP writes fit.
        Dim macnic As Long
        Dim macstring As String


        macstring = ""
        macbuf = inet_addr(passedIP)
        ' SendARP returns 0 on success. Any other result, including one for an address that
        ' inet_addr could not parse, leaves the empty string as the answer.
        If SendARP(macbuf, 0, macnic, 6) = 0 Then
            CopyMemory(macaddr(0), macnic, 6)
            For le = 0 To 5
                ' Each byte becomes two upper-case hex digits, with hyphens between bytes; for
                ' example, a byte of 10 gives Hex "A", which is padded to "0A".
                macstring = macstring + Right("0" & Hex(macaddr(le)), 2)
                If le < 5 Then macstring = macstring + "-"
            Next le
        End If
        Return macstring
    End Function

    ''' <summary>
    ''' Rebuilds the printer arrays from four server commands: the queue device list (filtered by
    ''' MainForm.PSEARCH text when set), the PPD file names, the disabled queues and the pending
    ''' jobs. The progress bar on LoginScreen advances by 10 after each stage. Errors are logged and
    ''' shown in a message box, and True is returned either way.
    ''' </summary>
    Public Function getprinterlist()
        Dim serverout As String
        Dim printers(), printerpp(), printerdislines(), printjoblines() As String
        Dim printerppname(), printerdis(), printjoblist() As String
        Dim printerno As String
        Dim prtppcount, prtdiscount, prtjoblstcount As Integer
        Dim prtlstcount, prtpplinecount, prtdislinecount, prtjoblinecount As Integer
        Dim printerl, prtlstno, ppdno, disno, prtjobno, printjobno As Integer


        On Error GoTo endofsub

        serverout = ""
        printerno = ""
        prtppcount = 0
        ReDim printerppname(999)
        prtdiscount = 0
        ReDim printerdis(999)
        prtjoblstcount = 0
        ReDim printjoblist(999)

        printercount = 0
        ' Resetting slots 1 to 999 to "999" makes unused slots sort after every real entry, which
        ' starts with a smaller three-digit number.
        For printerl = 1 To 999
            printerlist(printerl) = "999"

        Next printerl


        If MainForm.PSEARCH.Text <> "" Then
            ' The search text is wrapped in single quotes, with inner quotes written as '\'', so
            ' grep receives it as one literal argument.
            serverout = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lpstat -v | grep lpt | grep '" & Replace(MainForm.PSEARCH.Text, "'", "'\''") & "'", 42)
        Else
            serverout = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lpstat -v | grep lpt", 43)
        End If
        ' Only output that contains "device for" is parsed. An empty reply, or Nothing from a
        ' failed call, leaves printercount at 0.
        If Len(serverout) > 0 And InStr(serverout, "device for") > 0 Then
            printers = Split(serverout, "device for ", , CompareMethod.Text)
            For prtlstcount = 0 To printers.Length - 1
                If printers(prtlstcount) <> "" Then
                    printercount = printercount + 1
                    printerlistjobs(printercount) = 0
                    printerno = Left(printers(prtlstcount), InStr(printers(prtlstcount), ":") - 1)
                    If Len(printerno) > 3 Then
                        If Left(printerno, 3) = "lpt" Then
                            printerno = Right(printerno, Len(printerno) - 3)
                        Else
                            printerno = "0"
                        End If
                    Else
                        printerno = "0"
                    End If
                    printerlist(printercount) = Format(CInt(printerno), "000") + printers(prtlstcount)
                End If
            Next prtlstcount
        End If
        ' Sorts the whole array as strings. Slot 0 is never written here and stays Nothing, which
        ' sorts first, so the real entries land in slots 1 to printercount in queue-number order.
        Array.Sort(printerlist)

        If LoginScreen.ProgressBar1.Value < 100 Then
            LoginScreen.ProgressBar1.Value = LoginScreen.ProgressBar1.Value + 10
        End If
        LoginScreen.ProgressBar1.Refresh()

        ' Lists PPD file names one per line. They are matched below against "lptN.ppd" to set
        ' printerlistforms.
        serverout = sendsshcmd(serverip, serverport, serverpassword, "ls -1 --color=never /etc/cups/ppd", 44)
        If Len(serverout) > 0 Then
            printerpp = Split(serverout, Chr(10))
            For prtpplinecount = 0 To printerpp.Length - 1
                If printerpp(prtpplinecount) <> "" Then
                    prtppcount = prtppcount + 1
                    printerppname(prtppcount) = printerpp(prtpplinecount)
                End If
            Next prtpplinecount
        End If

        If LoginScreen.ProgressBar1.Value < 100 Then
            LoginScreen.ProgressBar1.Value = LoginScreen.ProgressBar1.Value + 10
        End If
        LoginScreen.ProgressBar1.Refresh()


        ' awk keeps the second word of each disabled line, which is the queue name, such as
        ' "lpt12".
        serverout = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lpstat -p | grep disabled | awk '{print $2}'", 46)
        If Len(serverout) > 0 Then
            printerdislines = Split(serverout, Chr(10))
            For prtdislinecount = 0 To printerdislines.Length - 1
                If printerdislines(prtdislinecount) <> "" Then
                    prtdiscount = prtdiscount + 1
                    printerdis(prtdiscount) = printerdislines(prtdislinecount)
                End If
            Next prtdislinecount
        End If


        For prtlstno = 1 To printercount

            ' Takes back the three-digit key from the sorted entry. CInt drops its leading zeros,
            ' so "012" matches names like "lpt12" and "lpt12.ppd".
            printerlistno(prtlstno) = Left(printerlist(prtlstno), 3)
            ' A device URI containing "socket", in any case, marks the queue as networked.
            If InStr(printerlist(prtlstno), "socket", CompareMethod.Text) > 0 Then
                printerlistnet(prtlstno) = True
            Else
                printerlistnet(prtlstno) = False
            End If
            ' Keeps everything after the first colon: the device URI with its leading space and
            ' line end.
            printerlistdest(prtlstno) = Right(printerlist(prtlstno), Len(printerlist(prtlstno)) - InStr(printerlist(prtlstno), ":"))
            printerlistforms(prtlstno) = False

            For ppdno = 1 To prtppcount
                If printerppname(ppdno) = "lpt" & CInt(printerlistno(prtlstno)) & ".ppd" Then
                    printerlistforms(prtlstno) = True
                    Exit For
                End If
            Next ppdno
            printerliststatus(prtlstno) = 0
            For disno = 1 To prtdiscount
                If printerdis(disno) = "lpt" & CInt(printerlistno(prtlstno)) Then
                    printerliststatus(prtlstno) = 1
                    Exit For
                End If
            Next disno
        Next prtlstno


        If LoginScreen.ProgressBar1.Value < 100 Then
            LoginScreen.ProgressBar1.Value = LoginScreen.ProgressBar1.Value + 10
        End If
        LoginScreen.ProgressBar1.Refresh()

        ' The first column of lpstat -o is the job id in the form queue-jobnumber. The part before
        ' the hyphen names the queue, and each occurrence adds one to that queue's
        ' printerlistjobs.
        serverout = sendsshcmd(serverip, serverport, serverpassword, "lpstat -o | awk '{print $1}'", 47)
        If Len(serverout) > 0 Then
            printjoblines = Split(serverout, Chr(10))
            For prtjoblinecount = 0 To printjoblines.Length - 1
                If printjoblines(prtjoblinecount) <> "" And InStr(printjoblines(prtjoblinecount), "-") > 0 Then
                    prtjoblstcount = prtjoblstcount + 1
                    printjoblist(prtjoblstcount) = Left(printjoblines(prtjoblinecount), InStr(printjoblines(prtjoblinecount), "-") - 1)
                End If
            Next prtjoblinecount
        End If
        ' Every queue is compared with every job, so the cost grows with queues times jobs.
        For prtjobno = 1 To printercount
            For printjobno = 1 To prtjoblstcount
                If "lpt" & CInt(printerlistno(prtjobno)) = printjoblist(printjobno) Then
                    printerlistjobs(prtjobno) += 1
                End If
            Next printjobno
        Next prtjobno

        ' Unlike the earlier stages, Refresh here runs only when the bar actually advanced.
        If LoginScreen.ProgressBar1.Value < 100 Then
            LoginScreen.ProgressBar1.Value = LoginScreen.ProgressBar1.Value + 10
            LoginScreen.ProgressBar1.Refresh()
        End If
        Return True

' Reached on any runtime error, such as a queue number that CInt cannot read. The arrays may be
' only partly rebuilt at that point.
endofsub:
        updatesyslog("getprintlist", "ERROR " & Err.Number & " " & Err.Description)
        MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & Chr(13) & Chr(10) & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the job arrays from lpstat -o. With printno it asks for that queue, with printno as
    ''' the number after lpt. With printno empty, it uses the number in MainForm.PSEARCH if set, and
    ''' otherwise all queues. Each job line is keyed by its queue number padded to three digits,
    ''' sorted, split into fields, and flagged overdue from its date.
    ''' </summary>
    Public Function getprinterjobs(printno As String)
        Dim serverout As String
        Dim printjobs(), printjobdets() As String
        Dim printjobno As String
        Dim printjdetno, printjobmon, fieldno As Integer

        On Error GoTo endofsub


        serverout = ""
        printjobno = ""
        fieldno = 0
        printjobmon = 0

        printerjobcount = 0
        ' The same "999" filler as in getprinterlist, so that unused slots sort after real jobs.
        For jobl = 1 To 999
            printerjoblist(jobl) = "999"
        Next
        'get printername from result and add to array
        If printno = "" Then
            If MainForm.PSEARCH.Text <> "" Then
                serverout = sendsshcmd(serverip, serverport, serverpassword, "lpstat -o 'lpt" & Replace(MainForm.PSEARCH.Text, "'", "'\''") & "'", 48)
            Else
                serverout = sendsshcmd(serverip, serverport, serverpassword, "lpstat -o", 49)
            End If
        Else
            serverout = sendsshcmd(serverip, serverport, serverpassword, "lpstat -o 'lpt" & Replace(printno, "'", "'\''") & "'", 50)
        End If
        ' Output mentioning "new mail" is skipped entirely, which leaves printerjobcount at 0.
        If Len(serverout) > 0 And InStr(serverout, "new mail") = 0 Then
            printjobs = Split(serverout, Chr(10), , CompareMethod.Text)
            For jobstlcount = 0 To printjobs.Length - 1
                If printjobs(jobstlcount) <> "" And InStr(printjobs(jobstlcount), "-") > 0 Then
                    printerjobcount = printerjobcount + 1
                    ' The first three characters are dropped whatever they are. For example,
                    ' "lpt12-345 user 1024 ..." gives "lpt12", then "12", then the key "012"
                    ' prefixed to the whole line.
                    printjobno = Left(printjobs(jobstlcount), InStr(printjobs(jobstlcount), "-") - 1)
                    printjobno = Right(printjobno, Len(printjobno) - 3)
                    printerjoblist(printerjobcount) = Format(CInt(printjobno), "000") + printjobs(jobstlcount)
                End If
            Next jobstlcount
        End If

        ' Slot 0 stays Nothing and sorts first, so jobs fill slots 1 to printerjobcount by key.
        ' Jobs on one queue order by the rest of the line as text, so job 1000 sorts before job
        ' 345.
        Array.Sort(printerjoblist)
        For jobstlcount = 1 To printerjobcount
            printjobprinter(jobstlcount) = Left(printerjoblist(jobstlcount), 3)
            ' Runs of spaces produce empty tokens. The <> "" test skips them, so fieldno counts only
            ' non-empty fields.
            printjobdets = Split(printerjoblist(jobstlcount), " ", , CompareMethod.Text)

            fieldno = 0
            'Check for date/times in format of printer time and not standard linux time (BST/GMT)
            If Right(printerjoblist(jobstlcount), 3) = "BST" Or Right(printerjoblist(jobstlcount), 3) = "GMT" Then
                For printjdetno = 0 To printjobdets.Length - 1
                    If printjobdets(printjdetno) <> "" Then
                        fieldno = fieldno + 1
                        Select Case fieldno
                            Case 1
                                ' Keeps what follows the first hyphen, so "012lpt12-345" gives the
                                ' reference "345".
                                printjobref(jobstlcount) = Right(printjobdets(printjdetno), Len(printjobdets(printjdetno)) - InStr(printjobdets(printjdetno), "-"))
                            Case 2
                                printjobowner(jobstlcount) = printjobdets(printjdetno)
                            Case 3
                                printjobsize(jobstlcount) = printjobdets(printjdetno)
                            Case 4
                                printjobweekday(jobstlcount) = printjobdets(printjdetno)
                            Case 6
                                printjobmonth(jobstlcount) = printjobdets(printjdetno)
                            Case 5
                                printjobday(jobstlcount) = printjobdets(printjdetno)
                            Case 8
                                printjobtime(jobstlcount) = printjobdets(printjdetno)
                            Case 7
                                printjobyear(jobstlcount) = printjobdets(printjdetno)
                        End Select
                    End If
                Next printjdetno
            Else
                For printjdetno = 0 To printjobdets.Length - 1
                    If printjobdets(printjdetno) <> "" Then
                        fieldno = fieldno + 1
                        Select Case fieldno
                            Case 1
                                printjobref(jobstlcount) = Right(printjobdets(printjdetno), Len(printjobdets(printjdetno)) - InStr(printjobdets(printjdetno), "-"))
                            Case 2
                                printjobowner(jobstlcount) = printjobdets(printjdetno)
                            Case 3
                                printjobsize(jobstlcount) = printjobdets(printjdetno)
                            Case 4
                                printjobweekday(jobstlcount) = printjobdets(printjdetno)
                            Case 5
                                printjobmonth(jobstlcount) = printjobdets(printjdetno)
                            Case 6
                                printjobday(jobstlcount) = printjobdets(printjdetno)
                            Case 7
                                printjobtime(jobstlcount) = printjobdets(printjdetno)
                            Case 8
                                printjobyear(jobstlcount) = printjobdets(printjdetno)
                        End Select
                    End If
                Next printjdetno
            End If
            ' Stays at January when the month token matches none of the three-letter English names
            ' below.
            printjobmon = 1

            Select Case printjobmonth(jobstlcount)
                Case "Jan"
                    printjobmon = 1
                Case "Feb"
                    printjobmon = 2
                Case "Mar"
                    printjobmon = 3
                Case "Apr"
                    printjobmon = 4
                Case "May"
                    printjobmon = 5
                Case "Jun"
                    printjobmon = 6
                Case "Jul"
                    printjobmon = 7
                Case "Aug"
                    printjobmon = 8
                Case "Sep"
                    printjobmon = 9
                Case "Oct"
                    printjobmon = 10
                Case "Nov"
                    printjobmon = 11
                Case "Dec"
                    printjobmon = 12
            End Select
            ' DateSerial gives midnight of the job's day, and DateDiff counts hour boundaries
            ' crossed since then. A job dated on a given day therefore turns overdue at 01:00 the
            ' next day. A year or day token that CInt cannot read jumps to endofsub.
            If DateDiff(DateInterval.Hour, DateSerial(CInt(printjobyear(jobstlcount)), printjobmon, CInt(printjobday(jobstlcount))), Date.Now) > 24 Then
                printjoboverdue(jobstlcount) = 1
            Else
                printjoboverdue(jobstlcount) = 0
            End If


        Next jobstlcount
        Return True
endofsub:
        updatesyslog("getprintlist", "ERROR " & Err.Number & " " & Err.Description)
        MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & Chr(13) & Chr(10) & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
        Return True
    End Function

    ''' <summary>
    ''' Sets the font and column positions of the printer and job rows in MainForm.PrinterPanel and
    ''' of their headings in TitlePanel, all from widthadj. Controls are picked by a three-letter
    ''' name prefix, and the fourth character chooses the column. Each Left is the sum of the
    ''' earlier columns' widths with 5-pixel gaps, starting from 80 plus a tenth of widthadj.
    ''' </summary>
    Public Function redrawprinterpanel()

        Dim labelfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim labelfontS As New Font("Sans Serif", 8, FontStyle.Bold)

        ' Leaves every control untouched until formready is nonzero.
        If formready = 0 Then
            Return True
        End If


        ' SuspendLayout and ResumeLayout batch all the moves into one layout pass.
        MainForm.PrinterPanel.SuspendLayout()
        For Each c As Control In MainForm.PrinterPanel.Controls
            If Left(c.Name, 3) = "PRL" Then
                ' A negative widthadj selects the 8-point bold font; otherwise the 9-point one is
                ' used.
                If widthadj < 0 Then
                    c.Font = labelfontS
                Else
                    c.Font = labelfont
                End If

                ' Printer columns 1 to 5; column 1 keeps its Left and only changes width. With
                ' widthadj 100, column 2 gets Left 95 and width 360, column 3 Left 460 and width
                ' 60, column 4 Left 525 and width 60, and column 5 Left 590 and width 135.
                Select Case Mid(c.Name, 4, 1)
                    Case "1"
                        ' CInt rounds halves to even, so a widthadj of 25 adds 2 here while 35
                        ' adds 4.
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "2"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5
                        c.Width = 300 + CInt(widthadj * 0.6)
                    Case "3"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 300 + CInt(widthadj * 0.6) + 5
                        c.Width = 50 + CInt(widthadj * 0.1)
                    Case "4"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 300 + CInt(widthadj * 0.6) + 5 + 50 + CInt(widthadj * 0.1) + 5
                        c.Width = 50 + CInt(widthadj * 0.1)
                    Case "5"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 300 + CInt(widthadj * 0.6) + 5 + 50 + CInt(widthadj * 0.1) + 5 + 50 + CInt(widthadj * 0.1) + 5
                        c.Width = 125 + CInt(widthadj * 0.1)
                End Select
            ElseIf Left(c.Name, 3) = "PJL" Then
                If widthadj < 0 Then
                    c.Font = labelfontS
                Else
                    c.Font = labelfont
                End If

                ' Job columns 1 to 7. With widthadj 100, the Left and width values are: column 2
                ' at 95 and 95, column 3 at 195 and 85, column 4 at 285 and 95, column 5 at 385
                ' and 85, column 6 at 475 and 165, and column 7 at 645 and 85.
                Select Case Mid(c.Name, 4, 1)
                    Case "1"
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "2"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5
                        c.Width = 75 + CInt(widthadj * 0.2)
                    Case "3"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "4"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5
                        c.Width = 75 + CInt(widthadj * 0.2)
                    Case "5"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "6"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5
                        c.Width = 145 + CInt(widthadj * 0.2)
                    Case "7"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + _
                        145 + CInt(widthadj * 0.2) + 5
                        c.Width = 75 + CInt(widthadj * 0.1)
                End Select
            End If
        Next
        MainForm.PrinterPanel.ResumeLayout()

        ' The headings repeat the row formulas exactly so that each heading stays over its column,
        ' so a change to one block needs the same change in the other.
        MainForm.TitlePanel.SuspendLayout()
        For Each c As Control In MainForm.TitlePanel.Controls
            If Left(c.Name, 3) = "PRT" Then
                If widthadj < 0 Then
                    c.Font = labelfontS
                Else
                    c.Font = labelfont
                End If

                Select Case Mid(c.Name, 4, 1)
                    Case "1"
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "2"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5
                        c.Width = 300 + CInt(widthadj * 0.6)
                    Case "3"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 300 + CInt(widthadj * 0.6) + 5
                        c.Width = 50 + CInt(widthadj * 0.1)
                    Case "4"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 300 + CInt(widthadj * 0.6) + 5 + 50 + CInt(widthadj * 0.1) + 5
                        c.Width = 50 + CInt(widthadj * 0.1)
                    Case "5"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 300 + CInt(widthadj * 0.6) + 5 + 50 + CInt(widthadj * 0.1) + 5 + 50 + CInt(widthadj * 0.1) + 5
                        c.Width = 125 + CInt(widthadj * 0.1)
                End Select
            ElseIf Left(c.Name, 3) = "PJT" Then
                If widthadj < 0 Then
                    c.Font = labelfontS
                Else
                    c.Font = labelfont
                End If

                Select Case Mid(c.Name, 4, 1)
                    Case "1"
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "2"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5
                        c.Width = 75 + CInt(widthadj * 0.2)
                    Case "3"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "4"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5
                        c.Width = 75 + CInt(widthadj * 0.2)
                    Case "5"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5
                        c.Width = 75 + CInt(widthadj * 0.1)
                    Case "6"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5
                        c.Width = 145 + CInt(widthadj * 0.2)
                    Case "7"
                        c.Left = 80 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + 75 + CInt(widthadj * 0.2) + 5 + 75 + CInt(widthadj * 0.1) + 5 + _
                        145 + CInt(widthadj * 0.2) + 5
                        c.Width = 75 + CInt(widthadj * 0.1)
                End Select
            End If
        Next
        MainForm.TitlePanel.ResumeLayout()

        Return True

    End Function

End Module
