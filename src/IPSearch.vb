Imports System.Text.RegularExpressions

Public Class IPSearch

    ''' <summary>
    ''' Takes the network from the source form's IP boxes (SourceForm "1" NewPrinter, "2"
    ''' EditPrinter) when its first three octets are numbers, else from the server's IP, and lists
    ''' it.
    ''' </summary>
    Public Function setupscreen()
        Dim source As Form
        Dim octets As String()

        If SourceForm.Text = "1" Then
            source = NewPrinter
        Else
            source = EditPrinter
        End If
        If IsNumeric(source.Controls("IPNO1").Text) And IsNumeric(source.Controls("IPNO2").Text) And IsNumeric(source.Controls("IPNO3").Text) Then
            lastip1.Text = source.Controls("IPNO1").Text
            lastip2.Text = source.Controls("IPNO2").Text
            lastip3.Text = source.Controls("IPNO3").Text
        Else
            octets = Split(serverip, ".")
            lastip1.Text = octets(0)
            lastip2.Text = octets(1)
            lastip3.Text = octets(2)
        End If

        MP_HELP.Cursor = Cursors.Hand
        MP_REFLIST.Cursor = Cursors.Hand
        drawiplist()
        Return True
    End Function

    ''' <summary>
    ''' One row per last octet, 1 to 254, named "IPL", a flag and the octet padded to three digits.
    ''' The flag is 1 where a printer's destination already uses the address and 0 where it is free;
    ''' PanelText's double-click reads both.
    ''' </summary>
    Public Function drawiplist()
        On Error GoTo errorhandler

        Dim rowfont As New Font("Sans Serif", 9, FontStyle.Bold)
        Dim network, address, users As String
        Dim toppos As Integer = 5
        Dim iptext As PanelText

        network = CInt(lastip1.Text) & "." & CInt(lastip2.Text) & "." & CInt(lastip3.Text) & "."
        ' Every printer's address counts, so a search is cleared and the full list drawn first, as
        ' Printer List / Status does. The edit screen's row then moves, so it is found again.
        MainForm.PSEARCH.Text = ""
        MainForm.CurrentList.Text = "0"
        MainForm.drawprinterlist()
        If SourceForm.Text = "2" Then
            For ns = 1 To printercount
                If printerlistno(ns) = EditPrinter.PRNO1.Text Then EditPrinter.PRREF.Text = ns
            Next
        End If
        clearcontrols(PrinterPanel)
        For octet = 1 To 254
            address = network & octet
            users = ""
            For ns = 1 To printercount
                If Regex.Match(printerlistdest(ns), "//([^:/\s]+)").Groups(1).Value = address Then
                    users = users & " " & printerlistno(ns)
                End If
            Next
            If users = "" Then
                iptext = New PanelText("IPL0" & Format(octet, "000"))
                iptext.Text = address & " - free"
                iptext.BackColor = Color.PaleGreen
            Else
                iptext = New PanelText("IPL1" & Format(octet, "000"))
                iptext.Text = address & " - in use by printer" & users
                iptext.BackColor = Color.LightCoral
            End If
            iptext.BorderStyle = BorderStyle.FixedSingle
            iptext.Height = 25
            iptext.Top = toppos
            iptext.Left = 5
            iptext.Width = 415
            iptext.ForeColor = Color.Black
            iptext.Font = rowfont
            iptext.Cursor = Cursors.Hand
            PrinterPanel.Controls.Add(iptext)
            toppos = toppos + 30
        Next
        Return True

errorhandler:
        updatesyslog("drawiplist", "ERROR " & Err.Number & " " & Err.Description)
        MsgBox("Sorry, but an error seems to have occured. I have logged it incase this is anything more than an isolated blip and you need someone to have a look at it." & vbNewLine & "Error details : " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "Whoops! An Error Has Occurred.")
        Return True
    End Function

    Private Sub MP_REFLIST_Click(sender As System.Object, e As System.EventArgs) Handles MP_REFLIST.Click
        drawiplist()
    End Sub

    Private Sub MP_HELP_Click(sender As System.Object, e As System.EventArgs) Handles MP_HELP.Click
        HelpScreen.HELPREF.Text = "11"
        HelpScreen.setupscreen()
        HelpScreen.Show()
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub IPSearch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' After a choice the source form is already shown; without one it comes back here.
        If SourceForm.Text = "1" Then
            NewPrinter.Show()
        Else
            EditPrinter.Show()
        End If
    End Sub
End Class
