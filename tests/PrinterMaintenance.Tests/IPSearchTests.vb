''' <summary>
''' Runs IP search from both source screens against real queues. From NewPrinter it checks the 254
''' rows, their in-use and free flags, and that only a free row's double-click fills the last octet
''' and returns. From EditPrinter it checks the server-network fallback, that a main-list search
''' does not hide used addresses, a refresh on another network and the return on close.
''' </summary>
Public Class IPSearchTests
    <Fact>
    Public Sub IPSearch_lists_used_and_free_addresses_and_fills_the_choice_in()
        MakeQueue(940, address:="127.0.0.9")
        Try
            Login()
            Dim titles = UI(Sub()
                                Dim np = Forms.NewPrinter
                                np.setupscreen(1)
                                np.Show()
                                np.IPNO1.Text = "127"
                                np.IPNO2.Text = "0"
                                np.IPNO3.Text = "0"
                                np.IPNO4.Text = ""
                                Raise(np.MP_NEWIP, "Click")
                                Assert.False(np.Visible)
                                Dim rows = Forms.IPSearch.PrinterPanel.Controls
                                ' Row names are IPL, the flag and the octet in three digits, so
                                ' IPL1009 is .9 used by 940 and IPL0010 is a free .10.
                                Assert.Equal(254, rows.Count)
                                Assert.Contains("940", rows("IPL1009").Text)
                                Assert.Equal(Color.LightCoral, rows("IPL1009").BackColor)
                                Assert.Equal(Color.PaleGreen, rows("IPL0010").BackColor)
                                Raise(rows("IPL1009"), "DoubleClick")
                                ' The used row asks to confirm, the one Confirm IP box recorded,
                                ' and with No as the answer given to UI the octet stays empty.
                                Assert.Equal("", np.IPNO4.Text)
                                Raise(rows("IPL0010"), "DoubleClick")
                                Assert.True(np.Visible)
                                Assert.Equal({"127", "0", "0", "10"}, {np.IPNO1.Text, np.IPNO2.Text, np.IPNO3.Text, np.IPNO4.Text})
                                Raise(np.ButtonClose, "Click")
                            End Sub, DialogResult.No)
            Assert.Equal({"Confirm IP"}, titles)
        Finally
            RemoveQueues(940)
        End Try
    End Sub

    <Fact>
    Public Sub IPSearch_from_the_edit_screen_falls_back_to_the_server_network_and_returns_on_close()
        MakeQueue(941, address:="127.0.0.11")
        MakeQueue(939, address:="127.0.0.13")
        Try
            Login()
            UI(Sub()
                   ' The search leaves only 941 in the main list; 939's address is still in use.
                   Forms.MainForm.PSEARCH.Text = "941"
                   Handler(Forms.MainForm, "PSEARCH_KeyDown", New KeyEventArgs(Keys.Return))
                   Raise(Cell(Forms.MainForm.PrinterPanel, "PRL1", "941"), "DoubleClick")
                   Dim edit = Forms.EditPrinter
                   ' A blank first octet sends setupscreen to serverip, so the network comes from
                   ' the server's 127.0.0.1.
                   edit.IPNO1.Text = ""
                   Raise(edit.MP_NEWIP, "Click")
                   Assert.Equal({"127", "0", "0"}, {Forms.IPSearch.lastip1.Text, Forms.IPSearch.lastip2.Text, Forms.IPSearch.lastip3.Text})
                   Assert.Contains("939", Forms.IPSearch.PrinterPanel.Controls("IPL1013").Text)
                   ' drawiplist clears the search and redraws every printer, so 939 is counted and
                   ' PRREF is pointed again at 941's new row.
                   Assert.Equal("941", printerlistno(CInt(edit.PRREF.Text)))
                   Forms.IPSearch.lastip3.Text = "1"
                   Dim oldrow = Forms.IPSearch.PrinterPanel.Controls("IPL0012")
                   Raise(Forms.IPSearch.MP_REFLIST, "Click")
                   ' A refresh on 127.0.1 rebuilds all rows, disposing the old ones.
                   Assert.True(oldrow.IsDisposed)
                   Assert.StartsWith("127.0.1.11 - free", Forms.IPSearch.PrinterPanel.Controls("IPL0011").Text)
                   Raise(Forms.IPSearch.ButtonClose, "Click")
                   Assert.True(edit.Visible)
                   Raise(edit.ButtonClose, "Click")
               End Sub)
        Finally
            RemoveQueues(939, 941)
        End Try
    End Sub
End Class
