Imports Microsoft.Win32

Public Class HelpAndSettingsTests
    <Fact>
    Public Sub Each_screens_help_opens_on_its_page()
        Login()
        UI(Sub()
               Dim pages As New List(Of String)
               ' Each screen's help button writes its page number into HELPREF before opening the
               ' shared help form, so reading it after each click gives the page for each screen.
               For Each button In {Forms.LoginScreen.MP_HELP, Forms.MainForm.MP_HELP, Forms.NewPrinter.MP_HELP, Forms.PrintJobs.MP_HELP}
                   Raise(button, "Click")
                   pages.Add(Forms.HelpScreen.HELPREF.Text)
               Next
               Assert.Equal({"1", "4", "5", "16"}, pages)
               Assert.Equal("Page 16 of 18 - Printer Job Manager - Managing jobs on a specific printer", Forms.HelpScreen.HelpPage_L.Text)
               ' MainForm chooses its help page from MainLabel, so with the job maintenance title
               ' its button opens page 15 rather than 4.
               Forms.MainForm.MainLabel.Text = "Print Job Maintenance"
               Raise(Forms.MainForm.MP_HELP, "Click")
               Assert.Equal("15", Forms.HelpScreen.HELPREF.Text)
               Raise(Forms.NewPrinter.ButtonClose, "Click")
               Forms.PrintJobs.Close()
               Dim help = Forms.HelpScreen
               Raise(help.MP_Close, "Click")
               Assert.True(help.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub The_contents_page_highlights_opens_and_wraps_pages()
        UI(Sub()
               Dim help = Forms.HelpScreen
               help.HELPREF.Text = "3"
               help.setupscreen()
               help.Show()
               Raise(help.MP_INDEX, "Click")
               Dim index = help.IndexPanel
               Assert.True(index.Visible)
               ' The contents page has one text row per page, 18 in all, and row 10 sits right of
               ' row 9, so the rows continue in a later column.
               Assert.Equal(18, index.Controls.Cast(Of Control).Count(Function(c) c.Name.StartsWith("MP_HELPINDEXTX")))
               Assert.True(index.Controls("MP_HELPINDEXTX010").Left > index.Controls("MP_HELPINDEXTX009").Left)
               ' Entering a row shows its ON marker, and entering another row's OF marker hides
               ' the previous highlight and shows that row's instead.
               Raise(index.Controls("MP_HELPINDEXTX007"), "MouseEnter")
               Assert.True(index.Controls("MP_HELPINDEXON007").Visible)
               Raise(index.Controls("MP_HELPINDEXOF002"), "MouseEnter")
               Assert.False(index.Controls("MP_HELPINDEXON007").Visible)
               Assert.True(index.Controls("MP_HELPINDEXON002").Visible)
               Raise(index.Controls("MP_HELPINDEXTX011"), "Click")
               Assert.Equal("Page 11 of 18 - Network IP Search - Looking for available IP addresses", help.HelpPage_L.Text)
               Raise(help.MP_INDEX, "Click")
               ' Reopening the contents and stepping back lands on 18, and stepping forward from
               ' 18 lands on 0, so the pager wraps both ways.
               Raise(help.MP_PrevHelp, "Click")
               Assert.Equal("18", help.HELPREF.Text)
               Raise(help.MP_NextHelp, "Click")
               Assert.Equal("0", help.HELPREF.Text)
               Dim oldrow = index.Controls("MP_HELPINDEXTX001")
               ' After the resize the panel is 950 plus the form's width before the resize less
               ' 892, e.g. 992 before gives 1050, and its rows are rebuilt, so the old row is
               ' disposed.
               help.Width = help.Width + 100
               Assert.Equal(950 + (help.Width - 100 - 892), index.Width)
               Assert.True(oldrow.IsDisposed)
               Raise(help.CloseLabel, "Click")
           End Sub)
    End Sub

    <Fact>
    Public Sub The_help_videos_link_hands_its_address_to_the_desktop_opener()
        Dim record = RecordStub("xdg-open")
        UI(Sub()
               Dim help = Forms.HelpScreen
               help.Show()
               Raise(help.WebLabel, "Click")
               ' PumpUntil keeps processing events until the stubbed opener has written its
               ' record, so the assertion after UI sees the full line.
               PumpUntil(Function() IO.File.ReadAllText(record) <> "")
               Raise(help.CloseLabel, "Click")
           End Sub)
        Assert.Equal("xdg-open: http://www.helpvideos.example", IO.File.ReadAllText(record).Trim())
    End Sub

    <Fact>
    Public Sub Settings_shows_the_stored_server_and_saves_by_logging_in_again()
        Login()
        UI(Sub()
               Dim screen = Forms.LoginScreen
               ' Settings reopens the login screen filled from the stored server values; its Close
               ' goes back to the main form.
               Raise(Forms.MainForm.Button5Settings, "Click")
               Assert.True(screen.Visible)
               Assert.Equal({"127", "0", "0", "1", "2476"}, {screen.IPNO1.Text, screen.IPNO2.Text, screen.IPNO3.Text, screen.IPNO4.Text, screen.SSHPNO.Text})
               Raise(screen.ButtonClose, "Click")
               Assert.False(screen.Visible)
               Assert.True(Forms.MainForm.Visible)
               Raise(Forms.MainForm.Button5Settings, "Click")
               ' A blank port makes the save probe for one, and the probe's 2476 is what the
               ' registry holds afterwards.
               screen.SSHPNO.Text = ""
               screen.RPASS.Text = ServerPassword
               Raise(screen.ButtonSave, "Click")
               ' Waiting until Timer1 stops lets the login that the save starts finish before the
               ' screens are checked.
               PumpUntil(Function() Not screen.Timer1.Enabled)
               Assert.False(screen.Visible)
               Assert.True(Forms.MainForm.Visible)
           End Sub)
        Assert.Equal("2476", Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "serverport", Nothing))
    End Sub

    <Fact>
    Public Sub Page_listing_and_a_maximised_window_are_remembered_at_the_next_start()
        Login()
        UI(Sub()
               Dim main = Forms.MainForm
               ' Starting from listing on, one extra click turns it off, so the next click always
               ' turns it on and stores that.
               If listvw = "1" Then Raise(main.Button6PageListing, "Click")
               Raise(main.Button6PageListing, "Click")
               ' Without a window manager under Xvfb a window cannot be maximised, so the value
               ' MainForm_Resize writes for a maximised window is set here.
               Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "screensize", "1")
               listvw = "0"
               scrsize = "0"
               ' A new login screen reads the stored settings on Show, so clearing the two globals
               ' first shows that both come back from the registry.
               Using nextstart As New LoginScreen()
                   nextstart.Show()
               End Using
               Assert.Equal("1", listvw)
               Assert.Equal("1", scrsize)
               Assert.Equal("Page Listing : ON", main.Button6PageListing.Text)
               main.WindowState = FormWindowState.Normal
               Raise(main.Button6PageListing, "Click")
           End Sub)
        Assert.Equal("0", Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvavanPrintV1", "listview", Nothing))
    End Sub
End Class
