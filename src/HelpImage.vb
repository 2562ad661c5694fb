' Picture box that opens a help topic on click and highlights the matching index entry on hover,
' both keyed by the last three characters of its name.
Option Explicit On
Public Class HelpImage
    Inherits System.Windows.Forms.PictureBox
    Public Sub New(name As String)
        MyBase.New()
        MyBase.Name = name
        MyBase.Text = ""
        MyBase.Height = 20
    End Sub

    Private Sub HelpImage_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' Those three characters must be digits or CInt throws; "x007" sets HELPREF to 7.
        HelpScreen.HELPREF.Text = CInt(Microsoft.VisualBasic.Right(Name, 3))
        HelpScreen.showhelp()
    End Sub

    Private Sub HelpImage_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Dim whichone As String = Microsoft.VisualBasic.Right(Name, 3)
        For Each ctrl As Control In HelpScreen.IndexPanel.Controls()
            ' Shows the matching marker and hides every other MP_HELPINDEXON control, so one shows
            ' at a time.
            If ctrl.Name = "MP_HELPINDEXON" & whichone Then
                ctrl.Visible = True
            ElseIf Microsoft.VisualBasic.Left(ctrl.Name, 14) = "MP_HELPINDEXON" Then
                ctrl.Visible = False
            End If
        Next
    End Sub

End Class
