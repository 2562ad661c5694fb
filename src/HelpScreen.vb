''' <summary>
''' Shows a help window that switches between a generated contents page and one of eighteen help
''' page controls, chosen by the number in the HELPREF text. setupscreen sets hand cursors, builds
''' the contents and shows the current page. showhelp hides the controls named HelpImage1 to
''' HelpImage20, then either rebuilds and reveals IndexPanel for page 0 or sizes and reveals the
''' matching page control. The previous, next and index handlers change HELPREF and call showhelp,
''' wrapping between 0 and 18. The resize handler stores how far the form has grown from its base
''' size, and every layout step adds that growth to fixed base dimensions.
''' </summary>
Public Class HelpScreen

    ''' <summary>
    ''' Form width minus its base width of 892, set in the SizeChanged handler and added to base
    ''' widths such as the 850-wide panel.
    ''' </summary>
    Public helpwidthadj As Integer
    ''' <summary>
    ''' Form height minus its base height of 632, added to base heights such as the 522-high panel.
    ''' </summary>
    Public helpheightadj As Integer
    ''' <summary>
    ''' Page titles indexed 1 to 20, with element 0 unused; the caption for page n reads
    ''' helpindex(n).
    ''' </summary>
    Public helpindex(20) As String
    Public helpindexsub(20) As String

    ''' <summary>
    ''' Sets cursors, then builds the contents before showhelp so the title tables are filled when a
    ''' page caption is written.
    ''' </summary>
    Public Function setupscreen()

        MP_PrevHelp.Cursor = Cursors.Hand
        MP_NextHelp.Cursor = Cursors.Hand
        MP_WebHelp.Cursor = Cursors.Hand
        WebLabel.Cursor = Cursors.Hand
        MP_Close.Cursor = Cursors.Hand
        CloseLabel.Cursor = Cursors.Hand

        createcontents()
        showhelp()

        Return True

    End Function

    ''' <summary>
    ''' Lays out the contents page as two columns of up to nine rows, one row per titled entry, with
    ''' two stacked images, a title and a subtitle per row.
    ''' </summary>
    Public Function createcontents()

        Dim normaltextfont, indextextfont, subtextfont As Font
        normaltextfont = New Font("Sans Serif", 10, FontStyle.Regular)
        indextextfont = New Font("Sans Serif", 12, FontStyle.Bold)
        subtextfont = New Font("Sans Serif", 10, FontStyle.Bold)

        Dim maxcontents As Integer
        Dim contentheightstep As Integer
        Dim contentwidthstep, contentwidth As Integer
        contentheightstep = 100
        contentwidthstep = 5
        Dim imageheight, textheight, texttopadj As Integer
        imageheight = 0
        textheight = 0
        texttopadj = 0
        
        ' Runs on every resize and on each return to page 0, so the panel is cleared and resized
        ' before the entries are laid out again.
        clearcontrols(IndexPanel)
        IndexPanel.Refresh()
        IndexPanel.Width = 850 + helpwidthadj
        IndexPanel.Height = 522 + helpheightadj

        helpindex(1) = "Initial / Setup Screen"
        helpindexsub(1) = "Shown on first run and when editing settings"
        helpindex(2) = "Login Screen"
        helpindexsub(2) = "Shown when opening the program"
        helpindex(3) = "Main Menu Options"
        helpindexsub(3) = "Selecting what you would like to look at"
        helpindex(4) = "Printer Listing / Status"
        helpindexsub(4) = "The list of printers currently available"

        helpindex(5) = "New Printer (Simple)"
        helpindexsub(5) = "Standard printer type"
        helpindex(6) = "New Printer (Simple)"
        helpindexsub(6) = "Forms printer with standard driver"
        helpindex(7) = "New Printer (Simple)"
        helpindexsub(7) = "Forms printer with supplier driver"


        helpindex(8) = "New Printer (Advanced)"
        helpindexsub(8) = "Standard printer type"
        helpindex(9) = "New Printer (Advanced)"
        helpindexsub(9) = "Forms printer with standard driver"
        helpindex(10) = "New Printer (Advanced)"
        helpindexsub(10) = "Forms printer with supplier driver"

        helpindex(11) = "Network IP Search"
        helpindexsub(11) = "Looking for available IP addresses"

        helpindex(12) = "Edit Printer Details - Standard"
        helpindexsub(12) = "Modifying an existing standard printer"
        helpindex(13) = "Edit Printer Details - Forms"
        helpindexsub(13) = "Modifying an existing forms printer"
        helpindex(14) = "Edit Printer Details - Advanced"
        helpindexsub(14) = "Additional options for printer details"

        helpindex(15) = "Print Job Maintenance"
        helpindexsub(15) = "The list of outstanding print jobs"

        helpindex(16) = "Printer Job Manager"
        helpindexsub(16) = "Managing jobs on a specific printer"

        helpindex(17) = "Gold Printer Setup - Classic"
        helpindexsub(17) = "Adding a new printer under classic Gold"
        helpindex(18) = "Gold Printer Setup - Windows"
        helpindexsub(18) = "Adding a new printer under windows Gold"

        ' Entries 19 and 20 are left empty, so the loop below sets maxcontents to 18.
        helpindex(19) = ""
        helpindexsub(19) = ""
        helpindex(20) = ""
        helpindexsub(20) = ""

        Dim i As Integer
        ' maxcontents ends as the highest index with a non-empty title; an empty title below it
        ' would still get a row.
        For i = 1 To 20
            If helpindex(i) <> "" Then
                maxcontents = i
            End If
        Next i

        Dim indexrows As Integer
        indexrows = 9
        ' Row spacing splits the panel height into eleven slots, with the first row one slot down.
        ' At the base height of 522, 522/11 = 47.45 becomes 47, so the compact branch gives text
        ' height 24 (23.5 rounded to even) and offset 8. The full branch needs a height of at
        ' least 699, where 699/11 rounds to 64.
        contentheightstep = (IndexPanel.Height / (indexrows + 2))
        If contentheightstep < 64 Then
            imageheight = contentheightstep / 2
            texttopadj = 8
        Else
            imageheight = 32
            texttopadj = 15
        End If

        ' The first column starts 350 left of the form's centre and the second at the centre; at
        ' width 892 these are 96 and 446.
        contentwidth = (Me.Width / 2) - 350
        For i = 1 To maxcontents
            ' At the tenth entry the row position returns to the first slot and x moves to the
            ' centre, so entries 10 to 18 fill the second column.
            If i = (indexrows + 1) Then
                contentheightstep = (IndexPanel.Height / (indexrows + 2))
                contentwidth = Me.Width / 2
            End If

            ' Control names carry the zero-padded index, such as MP_HELPINDEXOF005. Entry i uses
            ' image i and its alternate uses image i+20, so ImageList1 needs at least 39 images
            ' for 18 entries.
            Dim HELPINDEXIMGOF As New HelpImage("MP_HELPINDEXOF" & Format(i, "000"))
            HELPINDEXIMGOF.Image = ImageList1.Images.Item(i)
            HELPINDEXIMGOF.Cursor = Cursors.Hand
            HELPINDEXIMGOF.Left = contentwidth
            HELPINDEXIMGOF.Top = contentheightstep
            HELPINDEXIMGOF.Height = 32
            HELPINDEXIMGOF.Width = 32
            HELPINDEXIMGOF.Visible = True
            IndexPanel.Controls.Add(HELPINDEXIMGOF)

            ' The alternate image is hidden at the same spot and brought to the front, so showing
            ' it covers the first image.
            Dim HELPINDEXIMGON As New HelpImage("MP_HELPINDEXON" & Format(i, "000"))
            HELPINDEXIMGON.Image = ImageList1.Images.Item(i + 20)
            HELPINDEXIMGON.Cursor = Cursors.Hand
            HELPINDEXIMGON.Left = contentwidth
            HELPINDEXIMGON.Top = contentheightstep
            HELPINDEXIMGON.Height = 32
            HELPINDEXIMGON.Width = 32
            HELPINDEXIMGON.Visible = False
            IndexPanel.Controls.Add(HELPINDEXIMGON)
            HELPINDEXIMGON.BringToFront()


            Dim HELPINDEXTEXT As New PanelText("MP_HELPINDEXTX" & Format(i, "000"))
            HELPINDEXTEXT.Text = helpindex(i)
            HELPINDEXTEXT.Cursor = Cursors.Hand
            HELPINDEXTEXT.Left = contentwidth + 50
            ' The title sits texttopadj above the row position and the subtitle the same distance
            ' below it, both with height imageheight around the 32-pixel icon.
            HELPINDEXTEXT.Top = contentheightstep - texttopadj
            HELPINDEXTEXT.Height = imageheight
            HELPINDEXTEXT.Width = 300
            HELPINDEXTEXT.Visible = True
            HELPINDEXTEXT.TextAlign = ContentAlignment.MiddleLeft
            ' The larger bold title font is used only with full row spacing; compact rows use the
            ' 10-point bold font.
            If imageheight = 32 Then
                HELPINDEXTEXT.Font = indextextfont
            Else
                HELPINDEXTEXT.Font = subtextfont
            End If
            IndexPanel.Controls.Add(HELPINDEXTEXT)

            Dim HELPINDEXSUBTEXT As New PanelText("MP_HELPINDEXSU" & Format(i, "000"))
            HELPINDEXSUBTEXT.Text = helpindexsub(i)
            HELPINDEXSUBTEXT.Cursor = Cursors.Hand
            HELPINDEXSUBTEXT.Left = contentwidth + 50
            HELPINDEXSUBTEXT.Top = contentheightstep + texttopadj
            HELPINDEXSUBTEXT.Height = imageheight
            HELPINDEXSUBTEXT.Width = 300
            HELPINDEXSUBTEXT.Visible = True
            HELPINDEXSUBTEXT.TextAlign = ContentAlignment.MiddleLeft
            HELPINDEXSUBTEXT.Font = normaltextfont
            IndexPanel.Controls.Add(HELPINDEXSUBTEXT)

            ' Each row moves down by the rounded slot height; at height 522 the rows sit at 47, 94
            ' and so on up to 423.
            contentheightstep = contentheightstep + CInt(IndexPanel.Height / (indexrows + 2))

        Next

        Return True
    End Function

    ''' <summary>
    ''' maxhelp is used only in the page caption and matches the wrap limit in the previous and next
    ''' handlers.
    ''' </summary>
    Public Function showhelp()

        Dim maxhelp As Integer
        maxhelp = 18
        Dim sControlName As String
        Dim myControls() As Control

        IndexPanel.Visible = False

        Dim CNT As Integer
        ' Element 0 of each Find result is read without a check, so HelpImage1 to HelpImage20 must
        ' all exist on the form.
        For CNT = 1 To 20
            sControlName = "HelpImage" & CNT
            myControls = Me.Controls.Find(sControlName, True)
            myControls(0).Visible = False
        Next

        Dim showhelpnum As Integer
        ' HELPREF text is converted to Integer; 0 selects the contents page, and any other value
        ' names a page control.
        showhelpnum = HELPREF.Text
        If showhelpnum = 0 Then
            IndexPanel.Top = 60
            IndexPanel.Left = 14
            IndexPanel.Width = 850 + helpwidthadj
            IndexPanel.Height = 522 + helpheightadj

            createcontents()
            IndexPanel.Visible = True
            HelpPage_L.Text = "Contents Page"
        Else
            sControlName = "HelpImage" & HELPREF.Text
            myControls = Me.Controls.Find(sControlName, True)
            myControls(0).Top = 60
            myControls(0).Left = 14
            myControls(0).Width = 850 + helpwidthadj
            myControls(0).Height = 522 + helpheightadj
            myControls(0).Visible = True
            ' For page 5 the caption reads "Page 5 of 18 - New Printer (Simple) - Standard printer
            ' type".
            HelpPage_L.Text = "Page " & HELPREF.Text & " of " & maxhelp & " - " & helpindex(CInt(HELPREF.Text)) & " - " & helpindexsub(CInt(HELPREF.Text))
        End If

        Return True

    End Function


    Private Sub MP_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MP_Close.Click
        Me.Close()

    End Sub

    Private Sub MP_PrevHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MP_PrevHelp.Click
        ' Going back from the contents page wraps to page 18.
        If CInt(HELPREF.Text) = 0 Then
            HELPREF.Text = 18
        Else
            HELPREF.Text = CInt(HELPREF.Text) - 1
        End If
        ' The form is repainted before showhelp swaps the visible page.
        Me.Refresh()
        showhelp()
    End Sub

    Private Sub MP_NextHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MP_NextHelp.Click
        ' Going forward from page 18 wraps back to the contents page.
        If CInt(HELPREF.Text) = 18 Then
            HELPREF.Text = 0
        Else
            HELPREF.Text = CInt(HELPREF.Text) + 1
        End If
        Me.Refresh()
        showhelp()
    End Sub

    ''' <summary>
    ''' Opens the same web page as the WebLabel handler.
    ''' </summary>
    Private Sub MP_WebHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MP_WebHelp.Click
        openweb("http://www.helpvideos.example")
    End Sub

    Private Sub WebLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebLabel.Click

        openweb("http://www.helpvideos.example")

    End Sub

    Private Sub CloseLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseLabel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' At the base size of 892 by 632 both adjustments are 0. Widening to 992 gives helpwidthadj
    ''' 100, a panel 950 wide and the close button at 853. Controls along the bottom edge move right
    ''' by the same amount.
    ''' </summary>
    Private Sub HelpScreen_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim sControlName As String
        Dim myControls() As Control
        helpwidthadj = Me.Width - 892
        helpheightadj = Me.Height - 632

        IndexPanel.Width = 850 + helpwidthadj
        IndexPanel.Height = 522 + helpheightadj
        createcontents()

        Dim CNT As Integer
        For CNT = 1 To 20
            sControlName = "HelpImage" & CNT
            myControls = Me.Controls.Find(sControlName, True)
            ' Only page controls that CntrlExistsIn reports are resized, so the Find result is
            ' read only when the control is there.
            If CntrlExistsIn(sControlName, Me) Then
                myControls(0).Width = 850 + helpwidthadj
                myControls(0).Height = 522 + helpheightadj
            End If
        Next

        HelpPage_L.Width = 391 + helpwidthadj
        MP_WebHelp.Left = 528 + helpwidthadj
        WebLabel.Left = 567 + helpwidthadj
        MP_Close.Left = 753 + helpwidthadj
        CloseLabel.Left = 792 + helpwidthadj

    End Sub

    Private Sub MP_INDEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MP_INDEX.Click

        ' Returns to the contents page by setting the page number to 0.
        HELPREF.Text = 0
        Me.Refresh()
        showhelp()

    End Sub
End Class
