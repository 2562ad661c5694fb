Imports System.IO

''' <summary>
''' Each test drives the program's forms inside UI() and then checks the server's CUPS queues
''' through Queue and Server. Queues a test creates are removed in Finally, so a failed assertion
''' does not leave them behind for later tests.
''' </summary>
Public Class NewPrinterTests
    <Fact>
    Public Sub A_simple_nonpcl_printer_is_made_enabled_on_port_9100_and_listed_as_new()
        ' Clearing 960 first means the assertions below can only see a queue that this test made.
        RemoveQueues(960)
        Try
            Login()
            UI(Sub()
                   Raise(Forms.MainForm.Button3PrintNew, "Click")
                   Dim np = Forms.NewPrinter
                   ' A hidden PRNO2 marks the simple screen; the advanced screen from
                   ' Button4PrintNewAdv fills PRNO2 and PRNO3 too.
                   Assert.False(np.PRNO2.Visible)
                   np.PRNO1.Text = "960"
                   np.PRTYPE1.Text = "NONPCL"
                   FillIP(np, "5")
                   ' The port is left empty, and the device check below expects the created queue
                   ' to use 9100.
                   np.NETPORT.Text = ""
                   Raise(np.ButtonCreate, "Click")
                   ' A successful create disposes the form, whereas the failing cases in later
                   ' tests leave it open and need ButtonClose.
                   Assert.True(np.IsDisposed)
                   ' Cell finds the row whose PRL1 number cell shows 960 and returns that same
                   ' cell; PaleGreen marks the row as newly made.
                   Assert.Equal(Color.PaleGreen, Cell(Forms.MainForm.PrinterPanel, "PRL1", "960").BackColor)
               End Sub)
            ' Queue joins the lpstat -v device line with the lpstat -p state line, so one string
            ' covers both checks.
            Assert.Contains("device for lpt960: socket://127.0.0.5:9100", Queue(960))
            Assert.Contains("enabled", Queue(960))
        Finally
            RemoveQueues(960)
        End Try
    End Sub

    <Fact>
    Public Sub Under_a_search_the_number_list_and_AUTO_still_skip_the_hidden_printers()
        Login()
        ' Take(printercount + 1).Skip(1) reads entries 1 to printercount of printerlistno, the
        ' slots the fourth test fills for numbers 1 to 950.
        Dim used = printerlistno.Take(printercount + 1).Skip(1).Select(Function(n) CInt(n)).ToList()
        ' free is the two lowest numbers from 1 to 999 that are neither listed nor 964; with 1 to
        ' 3 in use, free is {4, 5}.
        Dim free = Enumerable.Range(1, 999).Where(Function(n) Not used.Contains(n) AndAlso n <> 964).Take(2).ToList()
        ' free(0) exists on the server but the search hides it, so the test can show it still
        ' counts as taken.
        MakeQueue(free(0))
        MakeQueue(964)
        Try
            UI(Sub()
                   ' The search leaves only 964 in the main list.
                   Forms.MainForm.PSEARCH.Text = "964"
                   ' Setting Text does not raise KeyDown, so the Enter handler is called directly
                   ' to apply the search.
                   Handler(Forms.MainForm, "PSEARCH_KeyDown", New KeyEventArgs(Keys.Return))
                   Raise(Forms.MainForm.Button3PrintNew, "Click")
                   Dim np = Forms.NewPrinter
                   ' The number list shows three-digit zero-padded numbers, so 4 appears as "004".
                   Assert.DoesNotContain(Format(free(0), "000"), np.PRNO1.Items.Cast(Of String))
                   np.PRNO1.Text = "AUTO"
                   np.PRTYPE1.Text = "NONPCL"
                   FillIP(np, "6")
                   Raise(np.ButtonCreate, "Click")
               End Sub)
            ' free(0) keeps the .5 address that MakeQueue gave it, while AUTO passed over it and
            ' put the new .6 printer on free(1).
            Assert.Contains("device for lpt" & free(0) & ": socket://127.0.0.5:9100", Queue(free(0)))
            Assert.Contains("device for lpt" & free(1) & ": socket://127.0.0.6:9100", Queue(free(1)))
        Finally
            RemoveQueues(free(0), free(1), 964)
        End Try
    End Sub

    <Fact>
    Public Sub Advanced_auto_numbers_follow_the_forms_offsets_and_the_location_goes_into_the_address()
        Login()
        Dim used = printerlistno.Take(printercount + 1).Skip(1).Select(Function(n) CInt(n)).ToList()
        ' base is the lowest number from 1 to 699 with base, base + 100 and base + 200 all free;
        ' if 1 is used but 2, 102 and 202 are not, base is 2.
        Dim base = Enumerable.Range(1, 699).First(Function(n) Not used.Contains(n) AndAlso Not used.Contains(n + 100) AndAlso Not used.Contains(n + 200))
        Try
            UI(Sub()
                   Raise(Forms.MainForm.Button4PrintNewAdv, "Click")
                   Dim np = Forms.NewPrinter
                   np.PRNO1.Text = "AUTO"
                   np.PRNO2.Text = "AUTO"
                   np.PRNO3.Text = "AUTO"
                   np.PRTYPE1.Text = "STD"
                   np.PRTYPE2.Text = "FORMS"
                   np.PRTYPE3.Text = "FORMS"
                   ' The space becomes an underscore in the device URI path but stays as typed in
                   ' the lpstat location.
                   np.PRLOC.Text = "Main Office"
                   np.MP_STDPPD.Checked = True
                   np.STDPPD.Text = "pxlmono"
                   FillIP(np, "5")
                   Raise(np.ButtonCreate, "Click")
               End Sub)
            For Each n In {base + 100, base + 200}
                Assert.Contains("device for lpt" & n & ": socket://127.0.0.5:9100/Main_Office_FORMS", Queue(n))
                Assert.Contains("Location: Main Office", Server("lpstat -l -p lpt" & n))
                ' CUPS keeps a PPD per queue under /etc/cups/ppd, so each FORMS queue is checked
                ' for the chosen pxlmono model.
                Assert.Matches("\*ModelName:\s+""HP LaserJet Series PCL 6""", File.ReadAllText("/etc/cups/ppd/lpt" & n & ".ppd"))
            Next
            ' The log joins its lines with LF, so the assertion builds that exact three-line
            ' block.
            Assert.Contains("Printer " & base & " created." & vbLf & "   Details  : " & vbLf & "   Type     : STD", File.ReadAllText("/usr/ibdata/politmp/zalvavanPOLI.log"))
        Finally
            RemoveQueues(base, base + 100, base + 200)
        End Try
    End Sub

    <Fact>
    Public Sub Auto_numbers_with_no_fitting_base_near_the_top_take_the_next_free_numbers()
        Login()
        Dim titles = UI(Sub()
                            Raise(Forms.MainForm.Button4PrintNewAdv, "Click")
                            ' The printer list as getprinterlist leaves it for a server using 1 to 950.
                            printercount = 950
                            For n = 1 To 950
                                printerlistno(n) = Format(n, "000")
                            Next
                            Dim np = Forms.NewPrinter
                            np.PRNO1.Text = "AUTO"
                            np.PRNO2.Text = "AUTO"
                            np.PRNO3.Text = "N/A"
                            np.PRTYPE1.Text = "NONPCL"
                            np.PRTYPE2.Text = "FORMS"
                            ' A last octet of 0 is refused as Invalid IP, yet the AUTO boxes
                            ' already show the chosen numbers, so they are resolved before the IP
                            ' check.
                            FillIP(np, "0")
                            Raise(np.ButtonCreate, "Click")
                            Assert.Equal({"951", "952"}, {np.PRNO1.Text, np.PRNO2.Text})
                            ' A failed create leaves the form open, so it is closed here.
                            Raise(np.ButtonClose, "Click")
                        End Sub)
        Assert.Equal({"Invalid IP"}, titles)
    End Sub

    <Fact>
    Public Sub A_supplier_driver_is_listed_uploaded_and_used()
        Dim folder = localpath("c:\ibcosppd\")
        Directory.CreateDirectory(folder)
        ' The PPD is placed in the supplier folder before the screen opens, since setupscreen
        ' lists that folder's files by name without .ppd.
        File.Copy("/usr/ibimg/ppd/Generic-PDF_Printer-PDF.ppd", folder & "supplied.ppd", True)
        RemoveQueues(962)
        Try
            Login()
            UI(Sub()
                   Dim np = Forms.NewPrinter
                   ' setupscreen(1) prepares the form directly rather than through a main-form
                   ' button.
                   np.setupscreen(1)
                   Assert.Contains("supplied", np.SUPPPD.Items.Cast(Of String))
                   np.PRNO1.Text = "962"
                   np.PRTYPE1.Text = "FORMS"
                   np.MP_SPECPPD.Checked = True
                   np.SUPPPD.Text = "supplied"
                   FillIP(np, "6")
                   Raise(np.ButtonCreate, "Click")
               End Sub)
            ' Creating uploads the chosen supplier PPD into politmp on the server before the queue
            ' uses it.
            Assert.True(File.Exists("/usr/ibdata/politmp/supplied.ppd"))
            Assert.Contains("device for lpt962: socket://127.0.0.6:9100", Queue(962))
            Assert.Matches("\*ModelName:\s+""Generic PDF Printer""", File.ReadAllText("/etc/cups/ppd/lpt962.ppd"))
        Finally
            RemoveQueues(962)
        End Try
    End Sub

    <Fact>
    Public Sub Check_IP_pings_the_address_from_the_server()
        Login()
        Dim titles = UI(Sub()
                            Dim np = Forms.NewPrinter
                            np.setupscreen(1)
                            FillIP(np, "1")
                            ' The ping result comes back as one message box, whose title is the
                            ' only one returned.
                            Raise(np.MP_CHECKIP, "Click")
                            Raise(np.ButtonClose, "Click")
                        End Sub)
        Assert.Equal({"Test Successful"}, titles)
    End Sub

    <Fact>
    Public Sub Open_driver_folder_starts_explorer_on_the_resolved_folder()
        ' The wrapper goes first on PATH before the form starts explorer.exe, so that call writes
        ' to record.
        Dim record = RecordStub("explorer.exe")
        Login()
        UI(Sub()
               Dim np = Forms.NewPrinter
               np.setupscreen(1)
               Raise(np.MP_OPENDIR, "Click")
               ' Explorer is started as a separate process, so the messages are pumped until the
               ' record has output.
               PumpUntil(Function() File.ReadAllText(record) <> "")
               Raise(np.ButtonClose, "Click")
           End Sub)
        Assert.StartsWith("explorer.exe: " & localpath("c:\ibcosppd\"), File.ReadAllText(record))
    End Sub

    <Fact>
    Public Sub Each_checked_mistake_gives_its_message_and_makes_nothing()
        Dim folder = localpath("c:\ibcosppd\")
        RemoveQueues(963)
        Login()
        Dim titles = UI(Sub()
                            Dim np = Forms.NewPrinter
                            np.setupscreen(1)
                            ' Each create below corrects the previous mistake and adds the next
                            ' one, so every click yields exactly one message in order.
                            np.PRNO1.Text = "N/A"
                            Raise(np.ButtonCreate, "Click")
                            np.PRNO1.Text = "963"
                            np.PRTYPE1.Text = ""
                            Raise(np.ButtonCreate, "Click")
                            np.PRTYPE1.Text = "FORMS"
                            FillIP(np, "0")
                            Raise(np.ButtonCreate, "Click")
                            FillIP(np, "5")
                            np.MP_STDPPD.Checked = True
                            ' Standard driver is selected but no name is given.
                            np.STDPPD.Text = ""
                            Raise(np.ButtonCreate, "Click")
                            np.MP_SPECPPD.Checked = True
                            ' The supplier driver named here has no file in the folder.
                            np.SUPPPD.Text = "nosuchdriver"
                            Raise(np.ButtonCreate, "Click")
                            Raise(np.ButtonClose, "Click")
                        End Sub)
        Assert.Equal({"No Printer Selection", "Invalid Printer Type", "Invalid IP", "Missing Driver Selection", "Missing PPD File"}, titles)
        ' No queue is left behind, because every create stopped at a check.
        Assert.DoesNotContain("device for lpt963", Queue(963))
    End Sub
End Class
