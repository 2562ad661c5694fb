Imports System.IO

Public Class EditPrinterTests
    ''' <summary>
    ''' Reads the whole server log so an assertion can match a multi-line entry, whose lines
    ''' updatelogs joins with vbLf.
    ''' </summary>
    Private Function ServerLog() As String
        Return File.ReadAllText("/usr/ibdata/politmp/zalvavanPOLI.log")
    End Function

    <Fact>
    Public Sub Changing_the_address_saves_it_on_the_server_and_logs_it()
        MakeQueue(930)
        Try
            Login()
            Dim titles = UI(Sub()
                                Raise(Cell(Forms.MainForm.PrinterPanel, "PRL1", "930"), "DoubleClick")
                                Dim edit = Forms.EditPrinter
                                Assert.Equal("5", edit.IPNO4.Text)
                                ' 300 is above checkip's limit of 254, so this save only shows the
                                ' Invalid IP box and returns with the form still open; the later 8
                                ' passes.
                                edit.IPNO4.Text = "300"
                                Raise(edit.ButtonSave, "Click")
                                Assert.True(edit.Visible)
                                edit.IPNO4.Text = "8"
                                Raise(edit.ButtonSave, "Click")
                                ' A good save hides the form, redraws the main list through
                                ' MainForm.drawprinterlist and then closes it, so the form is
                                ' disposed and the new row already shows the address.
                                Assert.True(edit.IsDisposed)
                                Assert.Contains("127.0.0.8", Cell(Forms.MainForm.PrinterPanel, "PRL2", "930").Text)
                            End Sub)
            Assert.Equal({"Invalid IP"}, titles)
            ' The port box kept 9100 from the old destination, and with nothing after the port
            ' destpath is empty, so the lpadmin -v value ends at the port.
            Assert.Contains("device for lpt930: socket://127.0.0.8:9100", Queue(930))
            Assert.Contains("Printer 930 address changed." & vbLf & "   Old      : socket://127.0.0.5:9100" & vbLf & "   New      : socket://127.0.0.8:9100", ServerLog())
        Finally
            RemoveQueues(930)
        End Try
    End Sub

    <Fact>
    Public Sub Deleting_a_printer_needs_the_admin_password()
        MakeQueue(931)
        Try
            Login()
            Dim titles = UI(Sub()
                                Raise(Cell(Forms.MainForm.PrinterPanel, "PRL1", "931"), "DoubleClick")
                                ' Delete only hands the lpadmin -x command to Confirm and hides
                                ' this form; nothing runs until Confirm accepts the password, so
                                ' the wrong one leaves the queue in place.
                                Raise(Forms.EditPrinter.ButtonDelete, "Click")
                                Forms.Confirm.RPASS.Text = "wrong"
                                Raise(Forms.Confirm.ButtonSave, "Click")
                            End Sub)
            Assert.Equal({"Password Does Not Match"}, titles)
            Assert.Contains("device for lpt931", Queue(931))
            UI(Sub()
                   Forms.Confirm.RPASS.Text = ServerPassword
                   Raise(Forms.Confirm.ButtonSave, "Click")
                   Assert.Null(Cell(Forms.MainForm.PrinterPanel, "PRL1", "931"))
               End Sub)
            Assert.DoesNotContain("device for lpt931", Queue(931))
            Assert.Contains("Printer 931 deleted." & vbLf & "   Dest     : socket://127.0.0.5:9100", ServerLog())
        Finally
            RemoveQueues(931)
        End Try
    End Sub

    <Fact>
    Public Sub Cancelling_the_confirmation_returns_to_the_printer()
        MakeQueue(934)
        Try
            Login()
            UI(Sub()
                   Raise(Cell(Forms.MainForm.PrinterPanel, "PRL1", "934"), "DoubleClick")
                   Raise(Forms.EditPrinter.ButtonDelete, "Click")
                   Assert.False(Forms.EditPrinter.Visible)
                   ' Confirm's Cancel shows the hidden edit form again, and the edit form's Close
                   ' then sets subopen back to 0.
                   Raise(Forms.Confirm.ButtonClose, "Click")
                   Assert.True(Forms.EditPrinter.Visible)
                   Raise(Forms.EditPrinter.ButtonClose, "Click")
                   Assert.Equal(0, subopen)
               End Sub)
            Assert.Contains("device for lpt934", Queue(934))
        Finally
            RemoveQueues(934)
        End Try
    End Sub

    <Fact>
    Public Sub A_new_printer_can_take_a_forms_printers_driver()
        MakeQueue(932, forms:=True)
        ' Removing 933 first means the printer created below cannot collide with a queue left by
        ' an earlier run.
        RemoveQueues(933)
        Try
            Login()
            UI(Sub()
                   Raise(Cell(Forms.MainForm.PrinterPanel, "PRL1", "932"), "DoubleClick")
                   Assert.Equal("Yes", Forms.EditPrinter.PRFORMS.Text)
                   ' The copy-driver button is visible only for forms printers; it opens
                   ' NewPrinter in mode 2 with this printer's number in PRCOPYNO and appended to
                   ' the label.
                   Raise(Forms.EditPrinter.MP_COPYDRI, "Click")
                   Dim np = Forms.NewPrinter
                   Assert.Equal("932", np.PRCOPYNO.Text)
                   Assert.EndsWith("printer 932", np.COPYPR_DRI_L.Text)
                   np.PRNO1.Text = "933"
                   np.PRTYPE1.Text = "FORMS"
                   FillIP(np, "9")
                   Raise(np.ButtonCreate, "Click")
               End Sub)
            Assert.Contains("device for lpt933: socket://127.0.0.9:9100", Queue(933))
            ' The new queue's PPD holds the model name of the driver copied from lpt932.
            Assert.Matches("\*ModelName:\s+""HP LaserJet Series PCL 6""", File.ReadAllText("/etc/cups/ppd/lpt933.ppd"))
        Finally
            RemoveQueues(932, 933)
        End Try
    End Sub
End Class
