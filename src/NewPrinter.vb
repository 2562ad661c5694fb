' Creates up to three printer queues on a remote server over SSH from one set of form inputs: a
' network address, a type per row and, for FORMS rows, a driver. setupscreen fills the number
' lists with the three-digit numbers not yet in the shared printerlistno and lists the standard
' and local PPD drivers. checkvalues is rerun on every selection change to enable or disable rows
' and the driver controls, and checkip validates the four address boxes. ButtonCreate_Click
' resolves AUTO numbers and runs every validation before the first server command. It then stages
' the driver, runs lpadmin for each used row, appends each number to newprinterno and the server
' log, offers test prints and redraws the main list. subopen is reset to 0 on every path that
' closes or disposes the form.
Imports System.Text.RegularExpressions

''' <summary>
''' Each of the three rows is a PRNOn number box paired with a PRTYPEn type box holding STD, NONPCL
''' or FORMS. Row n is meant to be used only when the rows before it are used, and checkvalues keeps
''' that order in the controls.
''' </summary>
Public Class NewPrinter
    ''' <summary>
    ''' Returns True whenever it finishes. The number lists and driver lists are filled only here,
    ''' so this must run before the form is shown. A setuptype of 1 reduces the form to a single row
    ''' without description or location, and any other value keeps the designer layout.
    ''' </summary>
    Public Function setupscreen(ByVal setuptype As Integer)
        Dim counter, numberused, listno As Integer
        Dim newstr As String = ""

        If setuptype = 1 Then
            PRNO1_L.Text = "Printer Number"
            PRNO2_L.Visible = False
            PRNO2.Visible = False
            PRTYPE2_L.Visible = False
            PRTYPE2.Visible = False
            PRNO3_L.Visible = False
            PRNO3.Visible = False
            PRTYPE3_L.Visible = False
            PRTYPE3.Visible = False
            PRDESC_L.Visible = False
            PRDESC.Visible = False
            PRLOC_L.Visible = False
            PRLOC.Visible = False
            ' Each Top is computed from a control placed just before it, so the assignments must
            ' stay in this order; changing one offset moves every control set after it.
            PND_L.Top = PRNO1_L.Top + 48
            FIXI_L.Top = PRNO1_L.Top + 45
            MP_CHECKIP.Top = PND_L.Top
            MP_NEWIP.Top = PND_L.Top
            IP_L.Top = PND_L.Top + 44
            NETPORT_L.Top = IP_L.Top
            IPNO1.Top = IP_L.Top - 3
            IPNO2.Top = IP_L.Top - 3
            IPNO3.Top = IP_L.Top - 3
            IPNO4.Top = IP_L.Top - 3
            NETPORT.Top = IP_L.Top - 3
            IPDOT1.Top = IP_L.Top - 14
            IPDOT2.Top = IP_L.Top - 14
            IPDOT3.Top = IP_L.Top - 14
            PPD_L.Top = IP_L.Top + 48
            MP_STDPPD.Top = PPD_L.Top + 37
            MP_SPECPPD.Top = MP_STDPPD.Top
            MP_OPENDIR.Top = MP_STDPPD.Top
            MP_REFLIST.Top = MP_STDPPD.Top
            PPD_OR.Top = MP_STDPPD.Top - 1
            STDPPD.Top = MP_STDPPD.Top + 35
            SUPPPD.Top = STDPPD.Top
            COPYPR_DRI_L.Top = MP_STDPPD.Top + 26
            ButtonCreate.Top = STDPPD.Top + 63
            ButtonClose.Top = ButtonCreate.Top
            ' The form loses the height between 583 and the button's new top. For example, if
            ' ButtonCreate ends at 400 the form becomes 183 pixels shorter.
            Me.Height = Me.Height - (583 - ButtonCreate.Top)
        End If

        ' The lists and the create checks must see every printer, so a search is cleared and the
        ' full list drawn first, as Printer List / Status does.
        MainForm.PSEARCH.Text = ""
        MainForm.CurrentList.Text = "0"
        MainForm.drawprinterlist()

        ' Every list starts with N/A and AUTO, followed by each of 001 to 999 not found in
        ' printerlistno. The match is an exact string comparison with the zero-padded number, so a
        ' list entry of "7" would not mark 007 as taken.
        PRNO1.Items.Clear()
        PRNO2.Items.Clear()
        PRNO3.Items.Clear()
        PRNO1.Items.Add("N/A")
        PRNO1.Items.Add("AUTO")
        PRNO2.Items.Add("N/A")
        PRNO2.Items.Add("AUTO")
        PRNO3.Items.Add("N/A")
        PRNO3.Items.Add("AUTO")
        ' Each candidate is checked against the whole printer list, so this runs up to 999 times
        ' printercount comparisons, stopping early on a match.
        For counter = 1 To 999
            numberused = 0
            For listno = 1 To printercount
                If Format(counter, "000") = printerlistno(listno) Then
                    numberused = 1
                    Exit For
                End If
            Next
            If numberused = 0 Then
                PRNO1.Items.Add(Format(counter, "000"))
                PRNO2.Items.Add(Format(counter, "000"))
                PRNO3.Items.Add(Format(counter, "000"))
            End If
        Next

        STDPPD.Items.Clear()
        ' Standard drivers come from the shared ppdname array, indexes 1 to ppdcount; an empty
        ' array leaves the list empty.
        For counter = 1 To ppdcount
            STDPPD.Items.Add(ppdname(counter))
        Next

        ' Dir with vbDirectory returns the folder's own name when it exists. Any other result
        ' means the folder is missing, and it is created so that the GetFiles call below has a
        ' folder to read.
        If UCase(Dir(localpath("c:\ibcosppd"), vbDirectory)) <> "IBCOSPPD" Then
            MkDir(localpath("c:\ibcosppd"))
        End If

        SUPPPD.Items.Clear()
        For Each foundfile As String In My.Computer.FileSystem.GetFiles(localpath("c:\ibcosppd\"))
            ' Only the last three characters are compared, in upper case, so .ppd, .PPD and .Ppd
            ' files are all listed.
            If Microsoft.VisualBasic.UCase(Microsoft.VisualBasic.Right(foundfile, 3)) = "PPD" Then
                ' The characters removed are exactly the resolved "c:\ibcosppd\", and the 4 removed
                ' next are ".ppd". For example, c:\ibcosppd\laser.ppd is listed as "laser".
                newstr = Microsoft.VisualBasic.Right(foundfile, Len(foundfile) - Len(localpath("c:\ibcosppd\")))
                newstr = Microsoft.VisualBasic.Left(newstr, Len(newstr) - 4)
                SUPPPD.Items.Add(newstr)
            End If
        Next

        ' The hand cursor is set on the clickable links and icons, which are handled by the Click
        ' subs further down.
        MP_HELP.Cursor = Cursors.Hand
        MP_NEWIP.Cursor = Cursors.Hand
        MP_CHECKIP.Cursor = Cursors.Hand
        MP_OPENDIR.Cursor = Cursors.Hand
        MP_REFLIST.Cursor = Cursors.Hand

        Return True
    End Function

    ''' <summary>
    ''' Always returns True. Row 1 empty or N/A clears and disables rows 2 and 3, and row 2 empty or
    ''' N/A does the same to row 3. The driver section is then enabled only if a used row is of type
    ''' FORMS. Because the blocks run in order, a row 2 forced to N/A by the first block also
    ''' disables row 3 in the second.
    ''' </summary>
    Public Function checkvalues()
        Dim success As Boolean

        success = PRNO1.Text = "" Or PRNO1.Text = "N/A"

        If success = True Then
            PRTYPE1.Text = ""
            PRTYPE1.Enabled = False
            PRTYPE1_L.Enabled = False
            PRNO2_L.Enabled = False
            PRNO2.Enabled = False
            PRNO2.Text = "N/A"
            PRTYPE2_L.Enabled = False
            PRTYPE2.Enabled = False
            PRTYPE2.Text = ""
            PRNO3_L.Enabled = False
            PRNO3.Enabled = False
            PRNO3.Text = "N/A"
            PRTYPE3_L.Enabled = False
            PRTYPE3.Enabled = False
            PRTYPE3.Text = ""
        Else
            PRTYPE1.Enabled = True
            PRTYPE1_L.Enabled = True
            PRNO2_L.Enabled = True
            PRNO2.Enabled = True
            PRTYPE2_L.Enabled = True
            PRTYPE2.Enabled = True
        End If

        success = PRNO2.Text = "" Or PRNO2.Text = "N/A"

        If success = True Then
            PRTYPE2.Text = ""
            PRTYPE2.Enabled = False
            PRTYPE2_L.Enabled = False
            PRNO3_L.Enabled = False
            PRNO3.Enabled = False
            PRNO3.Text = "N/A"
            PRTYPE3_L.Enabled = False
            PRTYPE3.Enabled = False
            PRTYPE3.Text = ""
        Else
            PRTYPE2.Enabled = True
            PRTYPE2_L.Enabled = True
            PRNO3_L.Enabled = True
            PRNO3.Enabled = True
            PRTYPE3_L.Enabled = True
            PRTYPE3.Enabled = True
        End If

        success = PRNO3.Text = "" Or PRNO3.Text = "N/A"

        If success = True Then
            PRTYPE3.Text = ""
            PRTYPE3.Enabled = False
            PRTYPE3_L.Enabled = False
        Else
            PRTYPE3.Enabled = True
            PRTYPE3_L.Enabled = True
        End If

        ' And binds more tightly than Or, so each line is one row's test, and the result is true
        ' if any used row is FORMS. For example, PRNO1 005 with STD and PRNO2 AUTO with FORMS
        ' gives true.
        success = (
            (PRNO1.Text <> "" And PRNO1.Text <> "N/A") And PRTYPE1.Text = "FORMS" Or
            (PRNO2.Text <> "" And PRNO2.Text <> "N/A") And PRTYPE2.Text = "FORMS" Or
            (PRNO3.Text <> "" And PRNO3.Text <> "N/A") And PRTYPE3.Text = "FORMS")

        If success = True Then
            ' While COPYPR_DRI_L is visible the driver controls are left as they stand. Otherwise
            ' MP_STDPPD picks which list is shown: the standard list, or the local list with its
            ' open-folder and refresh links.
            If COPYPR_DRI_L.Visible <> True Then
                PPD_L.Enabled = True
                MP_STDPPD.Enabled = True
                PPD_OR.Enabled = True
                MP_SPECPPD.Enabled = True
                If MP_STDPPD.Checked = True Then
                    STDPPD.Enabled = True
                    STDPPD.Visible = True
                    SUPPPD.Enabled = False
                    SUPPPD.Visible = False
                    MP_OPENDIR.Visible = False
                    MP_REFLIST.Visible = False
                Else
                    STDPPD.Enabled = False
                    STDPPD.Visible = False
                    SUPPPD.Enabled = True
                    SUPPPD.Visible = True
                    MP_OPENDIR.Visible = True
                    MP_REFLIST.Visible = True
                End If
            End If
        Else
            ' Without a FORMS row both lists are disabled but keep their visibility; only the two
            ' links are hidden.
            PPD_L.Enabled = False
            MP_STDPPD.Enabled = False
            PPD_OR.Enabled = False
            MP_SPECPPD.Enabled = False
            STDPPD.Enabled = False
            SUPPPD.Enabled = False
            MP_OPENDIR.Visible = False
            MP_REFLIST.Visible = False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns 1 if any octet is empty, non-numeric or out of range, and 0 otherwise. Octets 1 and
    ''' 4 must be 1 to 254, and octets 2 and 3 may also be 0. CInt is reached only after IsNumeric
    ''' passes. The test icon is shown only for a valid address.
    ''' </summary>
    Public Function checkip()
        Dim ipfailed As Integer = 0

        If IsNumeric(IPNO1.Text) = False Or IPNO1.Text = "" Then
            ipfailed = 1
        Else
            If CInt(IPNO1.Text) < 1 Or CInt(IPNO1.Text) > 254 Then
                ipfailed = 1
            End If
        End If

        If IsNumeric(IPNO2.Text) = False Or IPNO2.Text = "" Then
            ipfailed = 1
        Else
            If CInt(IPNO2.Text) < 0 Or CInt(IPNO2.Text) > 254 Then
                ipfailed = 1
            End If
        End If

        If IsNumeric(IPNO3.Text) = False Or IPNO3.Text = "" Then
            ipfailed = 1
        Else
            If CInt(IPNO3.Text) < 0 Or CInt(IPNO3.Text) > 254 Then
                ipfailed = 1
            End If
        End If

        If IsNumeric(IPNO4.Text) = False Or IPNO4.Text = "" Then
            ipfailed = 1
        Else
            If CInt(IPNO4.Text) < 1 Or CInt(IPNO4.Text) > 254 Then
                ipfailed = 1
            End If
        End If

        If ipfailed = 0 Then
            MP_CHECKIP.Visible = True
        Else
            MP_CHECKIP.Visible = False
        End If

        Return ipfailed
    End Function

    ''' <summary>
    ''' Puts a backslash before each backslash, double quote, dollar sign and backquote so that the
    ''' value can sit inside a double-quoted shell argument without ending the quotes or being
    ''' expanded. Backslashes are handled first so the ones added later are not doubled again. For
    ''' example, a"b$ becomes a\"b\$.
    ''' </summary>
    Private Function shellsafe(ByVal value As String) As String
        Return value.Replace("\", "\\").Replace(Chr(34), "\" & Chr(34)).Replace("$", "\$").Replace("`", "\`")
    End Function

    ''' <summary>
    ''' subopen is cleared before closing; NewPrinter_Disposed clears it as well, so closing by any
    ''' route resets it.
    ''' </summary>
    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        subopen = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each number, type and driver-choice handler just reruns checkvalues, so the enabled state
    ''' always follows the current selections.
    ''' </summary>
    Private Sub PRNO1_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles PRNO1.SelectedValueChanged
        checkvalues()
    End Sub

    Private Sub PRNO2_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles PRNO2.SelectedValueChanged
        checkvalues()
    End Sub

    Private Sub PRNO3_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles PRNO3.SelectedValueChanged
        checkvalues()
    End Sub

    Private Sub PRTYPE1_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles PRTYPE1.SelectedValueChanged
        checkvalues()
    End Sub

    Private Sub PRTYPE2_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles PRTYPE2.SelectedValueChanged
        checkvalues()
    End Sub

    Private Sub PRTYPE3_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles PRTYPE3.SelectedValueChanged
        checkvalues()
    End Sub

    Private Sub MP_STDPPD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles MP_STDPPD.CheckedChanged
        checkvalues()
    End Sub

    Private Sub MP_SPECPPD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles MP_SPECPPD.CheckedChanged
        checkvalues()
    End Sub

    ''' <summary>
    ''' Rereads the local driver folder so that files added after the form opened appear in the
    ''' list, creating the folder first if needed.
    ''' </summary>
    Private Sub MP_REFLIST_Click(sender As System.Object, e As System.EventArgs) Handles MP_REFLIST.Click
        Dim newstr As String = ""

        If UCase(Dir(localpath("c:\ibcosppd"), vbDirectory)) <> "IBCOSPPD" Then
            MkDir(localpath("c:\ibcosppd"))
        End If

        SUPPPD.Items.Clear()
        For Each foundfile As String In My.Computer.FileSystem.GetFiles(localpath("c:\ibcosppd\"))
            If Microsoft.VisualBasic.UCase(Microsoft.VisualBasic.Right(foundfile, 3)) = "PPD" Then
                ' Same prefix and extension stripping as in setupscreen.
                newstr = Microsoft.VisualBasic.Right(foundfile, Len(foundfile) - Len(localpath("c:\ibcosppd\")))
                newstr = Microsoft.VisualBasic.Left(newstr, Len(newstr) - 4)
                SUPPPD.Items.Add(newstr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs its steps in a fixed order: mark used numbers, check types, resolve AUTO rows, validate
    ''' numbers, address, port and driver, and only then send commands to the server. Each failed
    ''' check shows a message, focuses the field and leaves the form open with nothing sent. After
    ''' the commands it logs each printer, offers test prints and closes the form.
    ''' </summary>
    Private Sub ButtonCreate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCreate.Click
        Dim retval As String
        Dim printerfree, maketype As Integer
        Dim usednumbers() As Integer
        Dim answer, failed, endmessage As String
        Dim freemanno, freeautono, freeauto2no As Integer
        Dim lpdesc As String
        Dim address As String = ""
        Dim lploc As String
        Dim printerno As String = ""
        Dim copypprname, lnetport As String
        Dim lprintertype As String = ""
        Dim counter, listno As Integer
        Dim success As Boolean

        copypprname = ""
        lpdesc = ""
        lploc = ""
        lnetport = ""
        maketype = 0
        failed = ""
        answer = ""
        ' Indexes 0 to 1199, where 1 marks a number already used on the server. Indexes 1 to 999
        ' are filled from the printer list. The AUTO rows look up to 200 past a base number, so
        ' 1000 to 1199 are marked used, as printer numbers have three digits.
        ReDim usednumbers(1199)
        For counter = 1000 To 1199
            usednumbers(counter) = 1
        Next
        printerfree = 0
        retval = ""
        endmessage = ""

        ' Marks each number from 001 to 999 that already appears in the shared printer list, using
        ' the same padded comparison as setupscreen.
        For counter = 1 To 999
            For listno = 1 To printercount
                If Format(counter, "000") = printerlistno(listno) Then
                    usednumbers(counter) = 1
                    Exit For
                End If
            Next
        Next

        ' Any row whose number is not N/A, even an empty one, must have one of the three types.
        ' Otherwise the handler stops at the first such row.
        success = PRNO1.Text <> "N/A"
        If success = True Then
            success = PRTYPE1.Text <> "STD" And PRTYPE1.Text <> "NONPCL" And PRTYPE1.Text <> "FORMS"
            If success = True Then
                MsgBox("Sorry, you must supply a valid type for this printer!", vbExclamation, "Invalid Printer Type")
                PRTYPE1.Focus()
                Exit Sub
            End If
        End If

        success = PRNO2.Text <> "N/A"
        If success = True Then
            success = PRTYPE2.Text <> "STD" And PRTYPE2.Text <> "NONPCL" And PRTYPE2.Text <> "FORMS"
            If success = True Then
                MsgBox("Sorry, you must supply a valid type for this printer!", vbExclamation, "Invalid Printer Type")
                PRTYPE2.Focus()
                Exit Sub
            End If
        End If

        success = PRNO3.Text <> "N/A"
        If success = True Then
            success = PRTYPE3.Text <> "STD" And PRTYPE3.Text <> "NONPCL" And PRTYPE3.Text <> "FORMS"
            If success = True Then
                MsgBox("Sorry, you must supply a valid type for this printer!", vbExclamation, "Invalid Printer Type")
                PRTYPE3.Focus()
                Exit Sub
            End If
        End If

        success = PRNO1.Text = "AUTO" Or PRNO2.Text = "AUTO" Or PRNO3.Text = "AUTO"
        If success = True Then
            ' Only row 1 is AUTO here. It takes the lowest number that is neither used nor equal
            ' to row 2's or row 3's fixed number. For example, with 001 and 002 used and row 2 set
            ' to 003, row 1 becomes 004. If nothing fits, row 1 stays AUTO and is rejected by the
            ' number check further down.
            If PRNO2.Text <> "AUTO" And PRNO3.Text <> "AUTO" Then
                For counter = 1 To 999
                    printerfree = 0
                    success = usednumbers(counter) = 1
                    If success = True Then
                        printerfree = 1
                    End If
                    success = PRNO2.Text <> "N/A" And IsNumeric(PRNO2.Text)
                    If success = True Then
                        If counter = CInt(PRNO2.Text) Then
                            printerfree = 1
                        End If
                    End If
                    success = PRNO3.Text <> "N/A" And IsNumeric(PRNO3.Text)
                    If success = True Then
                        If counter = CInt(PRNO3.Text) Then
                            printerfree = 1
                        End If
                    End If
                    If printerfree = 0 Then
                        PRNO1.Text = Format(counter, "000")
                        printerfree = 1
                        Exit For
                    End If
                Next
            Else
                ' Searches for a base number that fits all AUTO rows at once. An AUTO row 1 takes
                ' the base itself. An AUTO row 2 takes base plus 1, or base plus 100 when it is
                ' FORMS, and takes the base itself if row 1 is fixed. An AUTO row 3 takes base
                ' plus 2, plus 100 if it alone is FORMS, or plus 200 if rows 2 and 3 are both
                ' FORMS. It takes the base itself if rows 1 and 2 are both fixed. The first base
                ' where every AUTO row's number is free wins.
                For counter = 1 To 999
                    freemanno = 0
                    freeautono = 0
                    freeauto2no = 0
                    printerfree = 0
                    ' Worked case: all rows AUTO, row 2 FORMS, row 3 STD, and 001 used. Base 1
                    ' fails on row 1. Base 2 gives 002, then 102 for row 2 and 004 for row 3, all
                    ' free, so the loop ends there.
                    If PRNO1.Text = "AUTO" Then
                        If usednumbers(counter) = 0 Then
                            freemanno = counter
                            printerfree = 1
                        Else
                            printerfree = 0
                        End If
                    Else
                        printerfree = 1
                    End If
                    If PRNO2.Text = "AUTO" And printerfree = 1 Then
                        ' A fixed row 1 blocks only the base itself, so row 2 takes a free number
                        ' different from it.
                        If PRNO1.Text <> "AUTO" Then
                            If usednumbers(counter) = 0 Then
                                If IsNumeric(PRNO1.Text) = True Then
                                    If CInt(PRNO1.Text) <> counter Then
                                        freeautono = counter
                                        printerfree = 1
                                    Else
                                        printerfree = 0
                                    End If
                                End If
                            Else
                                printerfree = 0
                            End If
                        Else
                            If PRTYPE2.Text = "FORMS" Then
                                If usednumbers(counter + 100) = 0 Then
                                    freeautono = counter + 100
                                    printerfree = 1
                                Else
                                    printerfree = 0
                                End If
                            Else
                                If usednumbers(counter + 1) = 0 Then
                                    freeautono = counter + 1
                                    printerfree = 1
                                Else
                                    printerfree = 0
                                End If
                            End If
                        End If
                    End If
                    If PRNO3.Text = "AUTO" And printerfree = 1 Then
                        If PRNO1.Text <> "AUTO" And PRNO2.Text <> "AUTO" Then
                            If usednumbers(counter) = 0 Then
                                If IsNumeric(PRNO1.Text) = True And IsNumeric(PRNO2.Text) = True Then
                                    If CInt(PRNO1.Text) <> counter And CInt(PRNO2.Text) <> counter Then
                                        freeauto2no = counter
                                        printerfree = 1
                                    Else
                                        printerfree = 0
                                    End If
                                End If
                            Else
                                printerfree = 0
                            End If
                        Else
                            If PRTYPE3.Text = "FORMS" Then
                                If PRTYPE2.Text = "FORMS" Then
                                    If usednumbers(counter + 200) = 0 Then
                                        freeauto2no = counter + 200
                                        printerfree = 1
                                    Else
                                        printerfree = 0
                                    End If
                                Else
                                    If usednumbers(counter + 100) = 0 Then
                                        freeauto2no = counter + 100
                                        printerfree = 1
                                    Else
                                        printerfree = 0
                                    End If
                                End If
                            Else
                                If usednumbers(counter + 2) = 0 Then
                                    freeauto2no = counter + 2
                                    printerfree = 1
                                Else
                                    printerfree = 0
                                End If
                            End If
                        End If
                    End If
                    ' printerfree is 1 only when every AUTO row checked for this base found a free
                    ' number, because any failure sets it to 0 and later checks are skipped.
                    If printerfree = 1 Then
                        Exit For
                    End If
                Next
                ' This fallback runs when no base number fits the pattern. Each loop takes the
                ' lowest free number above the one before, so the three rows get different free
                ' numbers.
                If printerfree = 0 Then
                    freemanno = 0
                    freeautono = 0
                    freeauto2no = 0
                    For counter = 1 To 999
                        If usednumbers(counter) = 0 Then
                            freemanno = counter
                            Exit For
                        End If
                    Next
                    ' If no number from 001 to 999 is free, freemanno stays 0 and the later loops
                    ' find nothing either, so every AUTO row becomes 000.
                    For counter = freemanno + 1 To 999
                        If usednumbers(counter) = 0 Then
                            freeautono = counter
                            Exit For
                        End If
                    Next
                    For counter = freeautono + 1 To 999
                        If usednumbers(counter) = 0 Then
                            freeauto2no = counter
                            Exit For
                        End If
                    Next
                End If
                ' Only rows still set to AUTO are replaced; fixed numbers are left as typed.
                If PRNO1.Text = "AUTO" Then
                    PRNO1.Text = Format(freemanno, "000")
                End If
                If PRNO2.Text = "AUTO" Then
                    PRNO2.Text = Format(freeautono, "000")
                End If
                If PRNO3.Text = "AUTO" Then
                    PRNO3.Text = Format(freeauto2no, "000")
                End If
            End If
        End If

        ' After AUTO resolution row 1 must hold a number. If it does not, the message is shown and
        ' the handler ends here because the rest sits in the Else.
        If IsNumeric(PRNO1.Text) = False Or PRNO1.Text = "" Or PRNO1.Text = "N/A" Then
            MsgBox("Sorry, you must select at least one printer number in order to proceed with printer creation!", vbExclamation, "No Printer Selection")
            PRNO1.Focus()
        Else

            success = PRNO1.Text <> "N/A"
            If success = True Then
                If IsNumeric(PRNO1.Text) = False Then
                    MsgBox("Sorry, you must supply a valid number for this printer, or select AUTO!", vbExclamation, "Invalid Printer Number")
                    PRNO1.Focus()
                    Exit Sub
                End If
            End If

            ' Rows 2 and 3 may be N/A, but any other text must be numeric; AUTO has already been
            ' replaced by this point.
            success = PRNO2.Text <> "N/A"
            If success = True Then
                If IsNumeric(PRNO2.Text) = False Then
                    MsgBox("Sorry, you must supply a valid number for this printer, or select AUTO!", vbExclamation, "Invalid Printer Number")
                    PRNO2.Focus()
                    Exit Sub
                End If
            End If

            success = PRNO3.Text <> "N/A"
            If success = True Then
                If IsNumeric(PRNO3.Text) = False Then
                    MsgBox("Sorry, you must supply a valid number for this printer, or select AUTO!", vbExclamation, "Invalid Printer Number")
                    PRNO3.Focus()
                    Exit Sub
                End If
            End If

            ' Uses the same octet rules as the address boxes. A result of 1 means at least one
            ' octet failed.
            If checkip() = 1 Then
                MsgBox("Sorry, but you do not seem to have entered a valid IP for this printer!", vbExclamation, "Invalid IP")
                IPNO1.Focus()
                Exit Sub
            End If

            ' An empty or non-numeric port is replaced with 9100, and the refresh shows the new
            ' value before the commands are sent.
            If NETPORT.Text = "" Or IsNumeric(NETPORT.Text) = False Then
                NETPORT.Text = "9100"
                Me.Refresh()
            End If

            ' A driver is checked only when some row is FORMS and PRCOPYNO is empty. When PRCOPYNO
            ' is filled, the driver is instead copied from an existing queue further down.
            success = PRTYPE1.Text = "FORMS" Or PRTYPE2.Text = "FORMS" Or PRTYPE3.Text = "FORMS"
            If success = True Then
                If PRCOPYNO.Text = "" Then
                    If MP_STDPPD.Checked = True Then
                        If STDPPD.Text = "" Then
                            MsgBox("Sorry, for a forms printer setup you must specify the Linux driver (PPD file) that you wish the setup to use!", vbExclamation, "Missing Driver Selection")
                            STDPPD.Focus()
                            Exit Sub
                        End If
                        printerfree = 0
                        ' The typed or selected text must match a list item exactly. Text typed
                        ' into the combo that is not in the list is rejected.
                        For Each item1 As Object In STDPPD.Items
                            If item1 = STDPPD.Text Then
                                printerfree = 1
                            End If
                        Next
                        If printerfree = 0 Then
                            MsgBox("Sorry, but you have not specified a Linux PPD driver that is available in the standard list!", vbExclamation, "Unknown Driver")
                            STDPPD.Focus()
                            Exit Sub
                        End If
                    Else
                        If SUPPPD.Text = "" Then
                            MsgBox("Sorry, for a forms printer setup you must specify the Linux driver (PPD file) that you wish the setup to use!", vbExclamation, "Missing Driver Selection")
                            SUPPPD.Focus()
                            Exit Sub
                        End If
                        ' Dir returns the file name when the file exists and an empty string
                        ' otherwise. The names are compared in upper case, so a case difference in
                        ' the typed name still matches.
                        If UCase(SUPPPD.Text & ".ppd") <> UCase(Dir(localpath("c:\ibcosppd\") & SUPPPD.Text & ".ppd", vbNormal)) Then
                            MsgBox("Sorry, but the driver file specified cannot be found!", vbExclamation, "Missing PPD File")
                            SUPPPD.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' CInt drops leading zeros, so boxes holding 010, 001, 002 and 003 give the address
            ' 10.1.2.3.
            address = CInt(IPNO1.Text) & "." & CInt(IPNO2.Text) & "." & CInt(IPNO3.Text) & "." & CInt(IPNO4.Text)

            success = PRTYPE1.Text = "FORMS" Or PRTYPE2.Text = "FORMS" Or PRTYPE3.Text = "FORMS"
            ' The driver is staged before any queue is created. A standard PPD is used in place, a
            ' local file is uploaded with sendsshfiles, and a copy from queue lpt plus PRCOPYNO is
            ' made with cp from the CUPS ppd directory. The uploaded and copied files are then
            ' read from the same directory by the second FORMS lpadmin call.
            If success = True Then
                If PRCOPYNO.Text = "" Then
                    If MP_STDPPD.Checked = True Then
                        copypprname = STDPPD.Text & ".ppd"
                        maketype = 2
                    Else
                        copypprname = SUPPPD.Text & ".ppd"
                        maketype = 1
                        failed = sendsshfiles(serverip, serverport, serverpassword, copypprname, 1)
                    End If
                Else
                    copypprname = "lpt" & PRCOPYNO.Text & ".ppd"
                    failed = sendsshcmd(serverip, serverport, serverpassword, "cp " & Chr(34) & "/etc/cups/ppd/" & shellsafe(copypprname) & Chr(34) & " " & Chr(34) & "/usr/ibdata/politmp/" & shellsafe(copypprname) & Chr(34), 51)
                End If
            End If

            ' Handles rows 1 to 3 in turn. printerno takes the CInt of the row's number, so 007
            ' becomes 7 and the queue is named lpt7; rows set to N/A are skipped.
            For counter = 1 To 3
                Select Case counter
                    Case 1
                        If PRNO1.Text <> "N/A" Then
                            printerno = CInt(PRNO1.Text)
                            lprintertype = PRTYPE1.Text
                        Else
                            printerno = "N/A"
                        End If
                    Case 2
                        If PRNO2.Text <> "N/A" Then
                            printerno = CInt(PRNO2.Text)
                            lprintertype = PRTYPE2.Text
                        Else
                            printerno = "N/A"
                        End If
                    Case 3
                        If PRNO3.Text <> "N/A" Then
                            printerno = CInt(PRNO3.Text)
                            lprintertype = PRTYPE3.Text
                        Else
                            printerno = "N/A"
                        End If
                End Select

                If printerno <> "N/A" Then
                    ' Without a description each queue gets a default one naming its type and
                    ' number. A typed description is shared by every row.
                    If PRDESC.Text = "" Then
                        If lprintertype = "FORMS" Then
                            lpdesc = "FORMS Printer lpt" & printerno
                        Else
                            lpdesc = "Printer lpt" & printerno
                        End If
                    Else
                        lpdesc = shellsafe(PRDESC.Text)
                    End If

                    ' The location adds an lpadmin -L option and a path on the socket address.
                    ' Characters other than letters, digits, underscore, dot and hyphen become
                    ' underscores, so Stores 2 on a FORMS row gives /Stores_2_FORMS. With no
                    ' location, lploc and lnetport keep their initial empty values.
                    If PRLOC.Text <> "" Then
                        lploc = " -L " & Chr(34) & shellsafe(PRLOC.Text) & Chr(34) & " "
                        If lprintertype = "FORMS" Then
                            lnetport = "/" & Regex.Replace(PRLOC.Text, "[^A-Za-z0-9_.\-]", "_") & "_FORMS"
                        Else
                            lnetport = "/" & Regex.Replace(PRLOC.Text, "[^A-Za-z0-9_.\-]", "_") & "_SERVER"
                        End If
                    End If

                    ' STD queues use an interface script with -i, NONPCL queues get no driver, and
                    ' FORMS queues get a PPD with -P and A4 paper. Every command ends with -E so
                    ' the queue is enabled.
                    Select Case lprintertype
                        Case "STD"
                            failed = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & printerno & " -v socket://" & address & ":" & NETPORT.Text & lnetport & " -i /usr/ibcol/ibcospcl.lp -D " & Chr(34) & lpdesc & Chr(34) & lploc & " -E", 52)

                        Case "NONPCL"

                            failed = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & printerno & " -v socket://" & address & ":" & NETPORT.Text & lnetport & " -D " & Chr(34) & lpdesc & Chr(34) & lploc & " -E", 53)

                        Case "FORMS"

                            ' Only a standard driver with no copy source is read from the standard
                            ' PPD directory; uploaded and copied drivers both come from the
                            ' staging directory.
                            If MP_STDPPD.Checked = True And PRCOPYNO.Text = "" Then

                                failed = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & printerno & " -v socket://" & address & ":" & NETPORT.Text & lnetport & " -D " & Chr(34) & lpdesc & Chr(34) & " -P " & Chr(34) & "/usr/ibimg/ppd/" & shellsafe(copypprname) & Chr(34) & lploc & " -o PageSize=A4 -E", 54)

                            Else

                                failed = sendsshcmd(serverip, serverport, serverpassword, "sudo /usr/sbin/lpadmin -p lpt" & printerno & " -v socket://" & address & ":" & NETPORT.Text & lnetport & " -D " & Chr(34) & lpdesc & Chr(34) & " -P " & Chr(34) & "/usr/ibdata/politmp/" & shellsafe(copypprname) & Chr(34) & lploc & " -o PageSize=A4 -E", 55)

                            End If
                    End Select

                    ' Each created number is appended to the shared newprinterno list, padded back
                    ' to three digits.
                    newprintercount = newprintercount + 1
                    newprinterno(newprintercount) = Format(CInt(printerno), "000")

                    ' One log entry is written per created queue. Loc holds the whole -L option
                    ' text as built, and the PPD lines appear only for FORMS rows.
                    retval = "Printer " & printerno & " created." & vbLf
                    retval = retval & "   Details  : " & vbLf
                    retval = retval & "   Type     : " & lprintertype & vbLf
                    retval = retval & "   IP       : " & address & vbLf
                    retval = retval & "   Desc     : " & lpdesc & vbLf
                    retval = retval & "   Loc      : " & lploc & vbLf
                    If lprintertype = "FORMS" Then
                        If MP_STDPPD.Checked = True Then
                            retval = retval & "   PPD Type : Standard" & vbLf
                        Else
                            retval = retval & "   PPD Type : Supplier" & vbLf
                        End If
                        retval = retval & "   PPD File : " & copypprname
                    End If
                    updateserverlog(retval)
                End If
            Next

            answer = MsgBox("The printer(s) you selected should now have been created on the server. Would you like to send test prints?", vbInformation + vbYesNo, "Printers Created")

            ' Test prints go only to rows not set to N/A. FORMS rows get a PDF test page and other
            ' rows a plain file, each sent to queue lpt plus the row's number without leading
            ' zeros.
            If answer = vbYes Then
                If PRNO1.Text <> "N/A" Then

                    If PRTYPE1.Text = "FORMS" Then

                        failed = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(PRNO1.Text) & " /usr/ibimg/ppd/ibformstest.pdf", 56)

                    Else

                        failed = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(PRNO1.Text) & " /usr/ibcol/eng/pooh", 57)

                    End If

                End If
                If PRNO2.Text <> "N/A" Then

                    If PRTYPE2.Text = "FORMS" Then

                        failed = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(PRNO2.Text) & " /usr/ibimg/ppd/ibformstest.pdf", 58)

                    Else

                        failed = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(PRNO2.Text) & " /usr/ibcol/eng/pooh", 59)

                    End If

                End If
                If PRNO3.Text <> "N/A" Then

                    If PRTYPE3.Text = "FORMS" Then

                        failed = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(PRNO3.Text) & " /usr/ibimg/ppd/ibformstest.pdf", 60)

                    Else

                        failed = sendsshcmd(serverip, serverport, serverpassword, "/usr/bin/lp -d lpt" & CInt(PRNO3.Text) & " /usr/ibcol/eng/pooh", 61)

                    End If

                End If
            End If

            ' The wording depends on which of rows 2 and 3 are N/A. After AUTO resolution the row
            ' texts hold three-digit numbers, so the message shows numbers such as 004.
            If PRNO2.Text = "N/A" And PRNO3.Text = "N/A" Then
                endmessage = "Printer number " & PRNO1.Text & " has been setup on the system as requested. This should now now be setup and tested within Gold."
            Else
                If PRNO3.Text = "N/A" Then
                    endmessage = "Printer numbers " & PRNO1.Text & " and " & PRNO2.Text & " have been setup on the system as requested. These should now now be setup and tested within Gold."
                Else
                    endmessage = "Printer numbers " & PRNO1.Text & ", " & PRNO2.Text & " and " & PRNO3.Text & " have been setup on the system as requested. These should now now be setup and tested within Gold."
                End If
            End If

            MsgBox(endmessage, vbInformation, "Printer Setup Complete")
            ' The form is hidden, LoginScreen's progress bar and subopen are reset, and the main
            ' list is redrawn so the new printers appear before the form closes.
            Me.Hide()
            LoginScreen.ProgressBar1.Value = 0
            subopen = 0

            MainForm.drawprinterlist()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A trailing dot typed after digits is removed and moves focus to the next box, and so does a
    ''' third digit. Non-numeric text clears the box, and a lone dot is cleared rather than trimmed.
    ''' For example, 19. becomes 19 with focus on IPNO2. Setting Text here raises this handler again
    ''' for the new value, and an empty box skips checkip, so the test icon keeps its last state.
    ''' </summary>
    Private Sub IPNO1_TextChanged(sender As System.Object, e As System.EventArgs) Handles IPNO1.TextChanged
        Dim cursorposition As Integer

        cursorposition = 0
        If IPNO1.Text = "" Then
        Else
            If Microsoft.VisualBasic.Right(IPNO1.Text, 1) = "." And Microsoft.VisualBasic.Len(IPNO1.Text) > 1 Then
                cursorposition = 1
                IPNO1.Text = Microsoft.VisualBasic.Left(IPNO1.Text, Microsoft.VisualBasic.Len(IPNO1.Text) - 1)
                IPNO1.Refresh()
            End If

            If IsNumeric(IPNO1.Text) = False Then
                IPNO1.Text = ""
            Else
                If Microsoft.VisualBasic.Len(IPNO1.Text) = 3 Then
                    cursorposition = 1
                End If
            End If

            If cursorposition = 1 Then
                IPNO2.Focus()
            End If

            checkip()
        End If
    End Sub

    ''' <summary>
    ''' Same dot, digit and focus handling as IPNO1, moving on to IPNO3.
    ''' </summary>
    Private Sub IPNO2_TextChanged(sender As System.Object, e As System.EventArgs) Handles IPNO2.TextChanged
        Dim cursorposition As Integer

        cursorposition = 0
        If IPNO2.Text = "" Then
        Else
            If Microsoft.VisualBasic.Right(IPNO2.Text, 1) = "." And Microsoft.VisualBasic.Len(IPNO2.Text) > 1 Then
                cursorposition = 1
                IPNO2.Text = Microsoft.VisualBasic.Left(IPNO2.Text, Microsoft.VisualBasic.Len(IPNO2.Text) - 1)
                IPNO2.Refresh()
            End If

            If IsNumeric(IPNO2.Text) = False Then
                IPNO2.Text = ""
            Else
                If Microsoft.VisualBasic.Len(IPNO2.Text) = 3 Then
                    cursorposition = 1
                End If
            End If

            If cursorposition = 1 Then
                IPNO3.Focus()
            End If

            checkip()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as IPNO1, moving on to IPNO4.
    ''' </summary>
    Private Sub IPNO3_TextChanged(sender As System.Object, e As System.EventArgs) Handles IPNO3.TextChanged
        Dim cursorposition As Integer

        cursorposition = 0
        If IPNO3.Text = "" Then
        Else
            If Microsoft.VisualBasic.Right(IPNO3.Text, 1) = "." And Microsoft.VisualBasic.Len(IPNO3.Text) > 1 Then
                cursorposition = 1
                IPNO3.Text = Microsoft.VisualBasic.Left(IPNO3.Text, Microsoft.VisualBasic.Len(IPNO3.Text) - 1)
                IPNO3.Refresh()
            End If

            If IsNumeric(IPNO3.Text) = False Then
                IPNO3.Text = ""
            Else
                If Microsoft.VisualBasic.Len(IPNO3.Text) = 3 Then
                    cursorposition = 1
                End If
            End If

            If cursorposition = 1 Then
                IPNO4.Focus()
            End If

            checkip()
        End If
    End Sub

    ''' <summary>
    ''' The last octet has no dot handling. A third digit moves focus on to the description box.
    ''' </summary>
    Private Sub IPNO4_TextChanged(sender As System.Object, e As System.EventArgs) Handles IPNO4.TextChanged
        Dim cursorposition As Integer

        cursorposition = 0
        If IPNO4.Text = "" Then
        Else
            If IsNumeric(IPNO4.Text) = False Then
                IPNO4.Text = ""
            Else
                If Microsoft.VisualBasic.Len(IPNO4.Text) = 3 Then
                    cursorposition = 1
                End If
            End If

            If cursorposition = 1 Then
                PRDESC.Focus()
            End If

            checkip()
        End If
    End Sub

    ''' <summary>
    ''' Opens the local driver folder in Explorer, creating it first so the window never points at a
    ''' missing path.
    ''' </summary>
    Private Sub MP_OPENDIR_Click(sender As System.Object, e As System.EventArgs) Handles MP_OPENDIR.Click
        If UCase(Dir(localpath("c:\ibcosppd"), vbDirectory)) <> "IBCOSPPD" Then
            MkDir(localpath("c:\ibcosppd"))
        End If

        Process.Start("explorer.exe", localpath("c:\ibcosppd\"))

    End Sub

    ''' <summary>
    ''' Asks the server to send five pings to the entered address. grep keeps the summary line and
    ''' awk prints its fourth field, the count of replies received. A count of 5 means every reply
    ''' came back, 0 means none, and any other count means some replies were lost. The wait cursor
    ''' covers the SSH call, which blocks the form until it returns.
    ''' </summary>
    Private Sub MP_CHECKIP_Click(sender As System.Object, e As System.EventArgs) Handles MP_CHECKIP.Click
        Dim ippreply, address As String
        Dim ipchecktime As Integer
        ippreply = ""
        address = ""

        ipchecktime = checkip()

        If ipchecktime = 1 Then
            MsgBox("Sorry, but you do not seem to have added a valid IP that can be tested!", vbInformation, "Invalid IP")
            IPNO1.Focus()
            Exit Sub
        End If

        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        address = CInt(IPNO1.Text) & "." & CInt(IPNO2.Text) & "." & CInt(IPNO3.Text) & "." & CInt(IPNO4.Text)

        ippreply = sendsshcmd(serverip, serverport, serverpassword, "ping -c 5 -q " & address & " | grep transmitted | awk '{print $4}'", 62)

        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default

        If CInt(ippreply) = 5 Then
            MsgBox("There was 100% success on the network test sent from the Gold server!", vbInformation, "Test Successful")
        Else
            If CInt(ippreply) = 0 Then
                MsgBox("Sorry, but there was no response to network test sent from the Gold server!", vbInformation, "Test Failed")
            Else
                MsgBox("The network test sent from the Gold server did not receive 100% of test replies! Please check for network issues!", vbInformation, "Test Inconclusive")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Resets subopen however the form is disposed, not only through the Close button or after
    ''' creation.
    ''' </summary>
    Private Sub NewPrinter_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        subopen = 0
    End Sub

    ''' <summary>
    ''' IPSearch gets SourceForm set before its setupscreen and Show are called. This form is hidden
    ''' rather than closed, so the values already entered are kept.
    ''' </summary>
    Private Sub MP_NEWIP_Click(sender As System.Object, e As System.EventArgs) Handles MP_NEWIP.Click
        IPSearch.SourceForm.Text = "1"
        IPSearch.setupscreen()
        IPSearch.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The help reference is set before HelpScreen's setupscreen and Show are called; this form
    ''' stays visible.
    ''' </summary>
    Private Sub MP_HELP_Click(sender As System.Object, e As System.EventArgs) Handles MP_HELP.Click
        HelpScreen.HELPREF.Text = "5"
        HelpScreen.setupscreen()
        HelpScreen.Show()
    End Sub
End Class
