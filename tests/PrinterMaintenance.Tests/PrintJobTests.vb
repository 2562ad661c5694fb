''' <summary>
''' Covers the job side of the program. Each test makes lptN queues with MakeQueue, optionally
''' disabled or with jobs sent through lp, logs in, and double-clicks cells of the main list or the
''' PrintJobs form on the UI thread. Job ids are then read back through lpstat -o and queue state
''' through Queue. JobIds keeps the first space-separated field of each lpstat -o line, the lptN-id
''' job name, so its length is the number of queued jobs and an empty queue gives an empty array.
''' Queues are removed in Finally.
''' </summary>
Public Class PrintJobTests
    Private Function JobIds(number As Integer) As String()
        Return Server("lpstat -o lpt" & number).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split(" "c)(0)).ToArray()
    End Function

    <Fact>
    Public Sub Reenabling_a_disabled_printer_enables_it_and_sends_a_test_print()
        MakeQueue(950, disabled:=True)
        Try
            Login()
            Dim titles = UI(Sub()
                                ' Double-clicking the PRL6 status cell of a disabled row enables
                                ' the printer and reports "Printers Enabled".
                                Raise(Cell(Forms.MainForm.PrinterPanel, "PRL6", "950"), "DoubleClick")
                                Assert.Equal("Enabled", Cell(Forms.MainForm.PrinterPanel, "PRL6", "950").Text)
                            End Sub)
            Assert.Equal({"Printers Enabled"}, titles)
            Assert.DoesNotContain("disabled", Queue(950))
            ' The single queued job is the test print sent on enabling.
            Assert.Single(JobIds(950))
        Finally
            RemoveQueues(950)
        End Try
    End Sub

    <Fact>
    Public Sub The_jobs_cell_lists_only_that_printers_jobs()
        MakeQueue(951, jobs:=2)
        MakeQueue(952, jobs:=1)
        Try
            Login()
            UI(Sub()
                   ' Double-clicking the PRL3 jobs cell switches the main list to job maintenance
                   ' filtered to that printer.
                   Raise(Cell(Forms.MainForm.PrinterPanel, "PRL3", "951"), "DoubleClick")
                   Assert.Equal("Print Job Maintenance", Forms.MainForm.MainLabel.Text)
                   Assert.Equal(2, printerjobcount)
                   ' Job rows are numbered from 1001; two rows showing 951 and no third row show
                   ' that 952's job was left out.
                   Assert.Equal({"951", "951"}, {Forms.MainForm.PrinterPanel.Controls("PJL1001").Text, Forms.MainForm.PrinterPanel.Controls("PJL1002").Text})
                   Assert.Null(Forms.MainForm.PrinterPanel.Controls("PJL1003"))
               End Sub)
        Finally
            RemoveQueues(951, 952)
        End Try
    End Sub

    <Fact>
    Public Sub A_job_is_deleted_only_when_the_deletion_is_confirmed()
        MakeQueue(953, jobs:=1)
        Try
            Login()
            Dim open = Sub()
                           Raise(Forms.MainForm.Button2PrintJobs, "Click")
                           Raise(Cell(Forms.MainForm.PrinterPanel, "PJL4", "953"), "DoubleClick")
                       End Sub
            ' The same open sequence runs twice, answered No and then Yes, and only the Yes answer
            ' removes the job.
            Assert.Equal({"Confirm Print Deletion"}, UI(open, DialogResult.No))
            Assert.Single(JobIds(953))
            Assert.Equal({"Confirm Print Deletion"}, UI(open, DialogResult.Yes))
            Assert.Empty(JobIds(953))
            UI(Sub() Assert.Null(Cell(Forms.MainForm.PrinterPanel, "PJL1", "953")))
        Finally
            RemoveQueues(953)
        End Try
    End Sub

    <Fact>
    Public Sub The_job_manager_cancels_only_jobs_marked_delete_and_enables_the_printer()
        MakeQueue(954, disabled:=True, jobs:=2)
        Try
            Login()
            Dim kept = "", gone = ""
            UI(Sub()
                   Raise(Forms.MainForm.Button2PrintJobs, "Click")
                   ' Double-clicking the job's PJL1 cell opens the PrintJobs manager for that
                   ' printer.
                   Raise(Cell(Forms.MainForm.PrinterPanel, "PJL1", "954"), "DoubleClick")
                   Dim manager = Forms.PrintJobs
                   Dim rows = manager.PrinterPanel.Controls
                   Assert.Equal("DISABLED", manager.PRNSTATUS.Text)
                   gone = rows("PSS1001").Text
                   kept = rows("PSS1002").Text
                   ' Each double-click toggles a PSS5 cell between KEEP and DELETE, so clicking
                   ' row 2 twice leaves it at KEEP.
                   Raise(rows("PSS5001"), "DoubleClick")
                   Raise(rows("PSS5002"), "DoubleClick")
                   Assert.Equal("DELETE", rows("PSS5002").Text)
                   Raise(rows("PSS5002"), "DoubleClick")
                   Assert.Equal({"DELETE", "KEEP"}, {rows("PSS5001").Text, rows("PSS5002").Text})
                   Dim oldrow = rows("PSS5002")
                   ' Applying cancels the DELETE rows, enables the printer and rebuilds the rows,
                   ' so old controls are disposed and the kept job becomes row 1001.
                   Raise(manager.ButtonCreate, "Click")
                   Assert.True(oldrow.IsDisposed)
                   Assert.Equal("OK", manager.PRNSTATUS.Text)
                   Assert.Equal("KEEP", manager.PrinterPanel.Controls("PSS5001").Text)
                   Assert.Null(manager.PrinterPanel.Controls("PSS5002"))
                   ' MP_DELALL only marks rows; closing without applying leaves the kept job
                   ' queued, as the lpstat check after the UI block shows.
                   Raise(manager.MP_DELALL, "Click")
                   Assert.Equal("DELETE", manager.PrinterPanel.Controls("PSS5001").Text)
                   Raise(manager.ButtonClose, "Click")
                   Assert.True(manager.IsDisposed)
                   Assert.Equal("Print Job Maintenance", Forms.MainForm.MainLabel.Text)
               End Sub)
            Assert.Equal({"lpt954-" & kept}, JobIds(954))
            ' The cancel command is written to the log followed by LF.
            Assert.Contains("cancel lpt954-" & gone & vbLf, Server("cat /usr/ibdata/politmp/zalvavanPOLI.log"))
            Assert.DoesNotContain("disabled", Queue(954))
        Finally
            RemoveQueues(954)
        End Try
    End Sub
End Class
