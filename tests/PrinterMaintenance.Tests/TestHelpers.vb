Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread against the stand-in print server (stubs/printserver),
''' answers the message boxes they show and reaches the handlers as a click would.
''' </summary>
Friend Module TestHelpers
    Public Const ServerPassword As String = "printadmin"

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uithread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each item In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs action on the UI thread. Each message box that opens meanwhile is answered with the
    ''' next of replies (Yes once they run out); their titles are returned in order.
    ''' </summary>
    Public Function UI(action As Action, ParamArray replies As DialogResult()) As List(Of String)
        Dim titles As New List(Of String)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Dim answerer As New System.Windows.Forms.Timer With {.Interval = 100}
                         AddHandler answerer.Tick, Sub()
                                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                           If f.GetType().Name.Contains("MessageBox") AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                                                               titles.Add(f.Text)
                                                               f.DialogResult = If(titles.Count <= replies.Length, replies(titles.Count - 1), DialogResult.Yes)
                                                           End If
                                                       Next
                                                   End Sub
                         answerer.Start()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             answerer.Dispose()
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("UI action did not finish")
        End Using
        If failure IsNot Nothing Then Throw New Exception("UI action failed: " & failure.GetBaseException().ToString(), failure)
        Return titles
    End Function

    ''' <summary>Pumps the UI thread's messages until done() holds or 30 seconds pass.</summary>
    Public Sub PumpUntil(done As Func(Of Boolean))
        Dim limit = DateTime.Now.AddSeconds(30)
        While Not done() AndAlso DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Raises a control's event (Click, DoubleClick, MouseEnter) as the user would.</summary>
    Public Sub Raise(target As Control, eventname As String)
        GetType(Control).GetMethod("On" & eventname, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Calls a form's event handler by name, for controls without their own event to raise.</summary>
    Public Sub Handler(form As Form, name As String, e As EventArgs)
        form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form, e})
    End Sub

    Public Function Forms() As PrinterMaintenance.My.MyProject.MyForms
        Return PrinterMaintenance.My.MyProject.Forms
    End Function

    ''' <summary>Finds the cell of the printer or job list whose name starts with prefix and whose row shows printer number.</summary>
    Public Function Cell(panel As Control, prefix As String, number As String) As Control
        Dim first = panel.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Name Like prefix.Substring(0, 3) & "1###" AndAlso c.Text = number)
        If first Is Nothing Then Return Nothing
        Return panel.Controls(prefix & Right(first.Name, 3))
    End Function

    ''' <summary>Runs a shell command on the print server (this machine) and returns its output.</summary>
    Public Function Server(command As String) As String
        Dim p = Process.Start(New ProcessStartInfo("bash", "-c """ & command.Replace("""", "\""") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

    ''' <summary>Fills NewPrinter's IP boxes with 127.0.0.last.</summary>
    Public Sub FillIP(np As NewPrinter, last As String)
        np.IPNO1.Text = "127"
        np.IPNO2.Text = "0"
        np.IPNO3.Text = "0"
        np.IPNO4.Text = last
    End Sub

    ''' <summary>Makes queue lptN on the server at a socket nobody listens on, forms with a PPD when asked.</summary>
    Public Sub MakeQueue(number As Integer, Optional address As String = "127.0.0.5", Optional forms As Boolean = False, Optional disabled As Boolean = False, Optional jobs As Integer = 0)
        Server("lpadmin -x lpt" & number & " 2>/dev/null; lpadmin -p lpt" & number & " -v socket://" & address & ":9100" & If(forms, " -P /usr/ibimg/ppd/pxlmono.ppd", "") & " -E")
        If disabled Then Server("cupsdisable lpt" & number)
        For j = 1 To jobs
            Server("lp -d lpt" & number & " /usr/ibcol/eng/pooh")
        Next
    End Sub

    Public Sub RemoveQueues(ParamArray numbers As Integer())
        For Each n In numbers
            Server("lpadmin -x lpt" & n & " 2>/dev/null")
        Next
    End Sub

    Public Function Queue(number As Integer) As String
        Return Server("lpstat -v lpt" & number & " 2>&1; lpstat -p lpt" & number & " 2>&1")
    End Function

    ''' <summary>
    ''' Logs in through LoginScreen as a user would and waits for the printer list; returns the
    ''' titles of the message boxes on the way.
    ''' </summary>
    Public Function Login(Optional port As String = "2476", Optional password As String = ServerPassword) As List(Of String)
        Return UI(Sub()
                      Dim screen = Forms.LoginScreen
                      screen.Show()
                      screen.IPNO1.Text = "127"
                      screen.IPNO2.Text = "0"
                      screen.IPNO3.Text = "0"
                      screen.IPNO4.Text = "1"
                      screen.SSHPNO.Text = port
                      screen.RPASS.Text = password
                      screen.dologin()
                      PumpUntil(Function() Not screen.Timer1.Enabled)
                      Forms.MainForm.PSEARCH.Text = ""
                      Forms.MainForm.CurrentList.Text = "0"
                  End Sub)
    End Function
End Module

Friend Module StubRecorder
    ''' <summary>
    ''' Puts a wrapper for stubs/program first on PATH that keeps what the stub prints; returns the
    ''' file it is kept in.
    ''' </summary>
    Public Function RecordStub(program As String) As String
        Dim stubs = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/"))
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim record = IO.Path.Combine(folder, "record")
        IO.File.WriteAllText(record, "")
        IO.File.WriteAllText(IO.Path.Combine(folder, program), "#!/bin/sh" & vbLf & "exec '" & stubs & program & "' ""$@"" >'" & record & "' 2>&1" & vbLf)
        Server("chmod +x '" & IO.Path.Combine(folder, program) & "'")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return record
    End Function
End Module
