Imports System.IO
Imports Microsoft.Win32

Public Class LoginTests
    Private Const SettingsKey As String = "HKEY_CURRENT_USER\Software\ZalvavanPrintV1"

    <Fact>
    Public Sub Login_stores_the_server_and_the_password_encrypted_and_counts_the_seeded_drivers()
        ' Checked before logging in so the password is saved as well as the server.
        UI(Sub() Forms.LoginScreen.SAVEPASS.Checked = True)
        ' Login gives back the message box titles it met; an empty list means the login raised
        ' none.
        Assert.Empty(Login())
        Assert.Equal(2, ppdcount)
        Assert.Equal("127.0.0.1", Registry.GetValue(SettingsKey, "serverip", Nothing))
        Assert.Equal("2476", Registry.GetValue(SettingsKey, "serverport", Nothing))
        ' The stored value does not hold the password as typed, yet a fresh login screen puts the
        ' original back into RPASS, so it is stored in a reversible form.
        Assert.DoesNotContain(ServerPassword, CStr(Registry.GetValue(SettingsKey, "password", Nothing)))
        UI(Sub()
               Assert.True(Forms.MainForm.Visible)
               Using nextstart As New LoginScreen()
                   nextstart.Show()
                   Assert.Equal(ServerPassword, nextstart.RPASS.Text)
               End Using
               ' Unchecked again on the shared login screen so later logins do not save the
               ' password.
               Forms.LoginScreen.SAVEPASS.Checked = False
           End Sub)
    End Sub

    <Fact>
    Public Sub A_blank_port_is_probed_and_found_at_2476()
        ' With no port given the login probes and settles on 2476, the port the other tests
        ' expect.
        Assert.Empty(Login(port:=""))
        Assert.Equal("2476", serverport)
    End Sub

    <Fact>
    Public Sub A_wrong_password_sets_commerror_and_says_unable_to_connect()
        Dim titles = Login(password:="wrong")
        Assert.Equal(1, commerror)
        Assert.Contains("Unable To Connect", titles)
        UI(Sub() Assert.True(Forms.LoginScreen.Visible))
        ' A correct login straight after the failure succeeds, so the failed attempt leaves
        ' nothing that blocks a retry.
        Assert.Empty(Login())
    End Sub

    <Fact>
    Public Sub The_printer_list_shows_numbers_net_forms_status_and_jobs()
        ' 901 is a forms printer with two queued jobs and 902 is disabled, covering the job count,
        ' forms and status cells.
        MakeQueue(901, forms:=True, jobs:=2)
        MakeQueue(902, disabled:=True)
        Try
            Login()
            Dim titles = UI(Sub()
                            Dim panel = Forms.MainForm.PrinterPanel
                            Dim oldrow = Cell(panel, "PRL1", "901")
                            Dim oldtitle = Forms.MainForm.TitlePanel.Controls(0)
                            ' Each redraw advances the login's progress bar; three in a row must not pass its maximum.
                            For redraw = 1 To 3
                                ' Redrawing three times disposes both the old row and the old
                                ' title, so each redraw replaces its controls instead of adding
                                ' more.
                                Raise(Forms.MainForm.MP_RefreshList, "Click")
                            Next
                            Assert.True(oldrow.IsDisposed AndAlso oldtitle.IsDisposed)
                            ' Cells are named by column: PRL2 destination, PRL3 jobs, PRL5 forms
                            ' and PRL6 status; no jobs shows None and a disabled printer's number
                            ' cell is LightCoral.
                            Assert.Contains("socket://127.0.0.5:9100", Cell(panel, "PRL2", "901").Text)
                            Assert.Equal("2", Cell(panel, "PRL3", "901").Text)
                            Assert.Equal("Yes", Cell(panel, "PRL4", "901").Text)
                            Assert.Equal("Yes", Cell(panel, "PRL5", "901").Text)
                            Assert.Equal("Enabled", Cell(panel, "PRL6", "901").Text)
                            Assert.Equal("None", Cell(panel, "PRL3", "902").Text)
                            Assert.Equal("No", Cell(panel, "PRL5", "902").Text)
                            Assert.Equal("Disabled", Cell(panel, "PRL6", "902").Text)
                            Assert.Equal(Color.LightCoral, Cell(panel, "PRL1", "902").BackColor)
                        End Sub)
            Assert.Empty(titles)
        Finally
            RemoveQueues(901, 902)
        End Try
    End Sub

    <Fact>
    Public Sub Searching_by_number_lists_only_that_printer()
        MakeQueue(903)
        MakeQueue(904)
        Try
            Login()
            UI(Sub()
                   ' The leading zero still finds 903 alone, and the search shrinks printercount
                   ' and the list arrays to the matches.
                   Forms.MainForm.PSEARCH.Text = "0903"
                   Handler(Forms.MainForm, "PSEARCH_KeyDown", New KeyEventArgs(Keys.Return))
                   Assert.Equal(1, printercount)
                   Assert.Equal("903", printerlistno(1))
                   Assert.Equal("1 printer found (with search)", Forms.MainForm.MainLabelDetail.Text)
               End Sub)
        Finally
            RemoveQueues(903, 904)
        End Try
    End Sub

    <Fact>
    Public Sub Page_listing_shows_the_next_and_last_pages()
        ' Sixteen queues on top of any existing printers should fill more than one page; the test
        ' asserts it instead of assuming a list length.
        For n = 910 To 925
            MakeQueue(n)
        Next
        Try
            Login()
            UI(Sub()
                   Dim main = Forms.MainForm
                   ' All paging and menu buttons must lie inside the client area at the default
                   ' window size.
                   For Each button As Control In {main.MP_FirstPage, main.MP_PreviousPage, main.MP_NextPage, main.MP_LastPage, main.MP_RefreshList, main.MP_HELP, main.Button5Settings}
                       Assert.True(main.ClientRectangle.Contains(button.Bounds), button.Name & " lies outside the window")
                   Next
                   If listvw = "0" Then Raise(main.Button6PageListing, "Click")
                   ' The page count rounds up, e.g. 20 printers with listlen 15 give 2 pages.
                   Dim pages = Math.Ceiling(printercount / listlen)
                   Assert.True(pages > 1)
                   Assert.Equal(CStr(listlen), main.CurrentListTo.Text)
                   Assert.Equal("Page 1 of " & pages, main.PageLabel.Text)
                   Raise(main.MP_NextPage, "Click")
                   Assert.Equal(CStr(listlen + 1), main.CurrentListFrom.Text)
                   ' Row names carry the printer's index in the whole list, so page 2 begins with
                   ' index listlen+1 and index listlen is gone.
                   Assert.NotNull(main.PrinterPanel.Controls("PRL1" & Format(listlen + 1, "000")))
                   Assert.Null(main.PrinterPanel.Controls("PRL1" & Format(listlen, "000")))
                   Assert.Equal("Page 2 of " & pages, main.PageLabel.Text)
                   Raise(main.MP_LastPage, "Click")
                   Assert.Equal(CStr(printercount), main.CurrentListTo.Text)
                   ' The last page ends on the last printer, whose number cell holds its printer
                   ' number.
                   Assert.Equal(printerlistno(printercount), main.PrinterPanel.Controls("PRL1" & Format(printercount, "000")).Text)
                   Assert.Equal("Page " & pages & " of " & pages, main.PageLabel.Text)
                   Raise(main.Button6PageListing, "Click")
               End Sub)
        Finally
            RemoveQueues(Enumerable.Range(910, 16).ToArray())
        End Try
    End Sub

    <Fact>
    Public Sub The_job_list_shows_printer_job_owner_size_and_date()
        MakeQueue(905, jobs:=1)
        Try
            Login()
            ' The expected cells come from lpstat -o split on spaces, run with LANG=C so the
            ' fields are in the C locale.
            Dim fields = Server("LANG=C lpstat -o lpt905").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            UI(Sub()
                   Raise(Forms.MainForm.Button2PrintJobs, "Click")
                   Dim panel = Forms.MainForm.PrinterPanel
                   ' PJL2 is the part of the job id after the hyphen; PJL6 joins field 5 padded to
                   ' two digits, field 4 and field 7 with hyphens, e.g. a field 5 of 3 becomes 03;
                   ' PJL7 keeps the first five characters of field 6.
                   Assert.Equal(Split(fields(0), "-")(1), Cell(panel, "PJL2", "905").Text)
                   Assert.Equal(fields(1), Cell(panel, "PJL3", "905").Text)
                   Assert.Equal(fields(2), Cell(panel, "PJL4", "905").Text)
                   Assert.Equal(fields(3), Cell(panel, "PJL5", "905").Text)
                   Assert.Equal(Format(CInt(fields(5)), "00") & "-" & fields(4) & "-" & fields(7).Trim(), Cell(panel, "PJL6", "905").Text)
                   Assert.Equal(Left(fields(6), 5), Cell(panel, "PJL7", "905").Text)
                   Dim oldrow = Cell(panel, "PJL2", "905")
                   Raise(Forms.MainForm.Button2PrintJobs, "Click")
                   ' A second click rebuilds the job list, disposing the earlier cells.
                   Assert.True(oldrow.IsDisposed)
               End Sub)
        Finally
            RemoveQueues(905)
        End Try
    End Sub

    <Fact>
    Public Sub The_log_is_written_in_the_resolved_POLI_folder_and_week_old_logs_go()
        Dim folder = localpath("C:\POLI\")
        ' localpath maps the Windows-style folder into the user's home directory, C:\POLI\
        ' becoming <home>/C/POLI/.
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/C/POLI/", folder)
        Directory.CreateDirectory(folder)
        File.WriteAllText(folder & "log.20000101.txt", "old")
        ' An old dated log and a file for today with another extension; starting a login screen
        ' deletes the old log, keeps today's file and writes the start entry to logfilename1.
        File.WriteAllText(folder & "log." & Format(Now, "yyyyMMdd") & ".keep", "new")
        UI(Sub()
               Using nextstart As New LoginScreen()
                   nextstart.Show()
               End Using
           End Sub)
        Assert.False(File.Exists(folder & "log.20000101.txt"))
        Assert.True(File.Exists(folder & "log." & Format(Now, "yyyyMMdd") & ".keep"))
        Assert.Contains("CMD: PROGRAM STARTED", File.ReadAllText(folder & logfilename1))
    End Sub
End Class
