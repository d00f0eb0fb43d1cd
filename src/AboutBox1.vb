' Fills an about box from the application's assembly information when it loads, and when it is
' hidden, either by OK or by losing focus, puts back the main form's mode-selection menu image.
' Every image swap first checks Form1.bNoSwapImage and does nothing when it is set. Otherwise the
' "Default" theme uses embedded resources and any other theme uses bitmaps held on Form1. Hovering
' over the OK button shows its hover background, and leaving it shows the static one again.
Imports System.Reflection

Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Hiding instead of closing keeps this form instance and its filled-in labels for the next
        ' time it is shown.
        Me.Visible = False
        ' When swapping is turned off, the menu keeps whatever image it has now.
        If Form1.bNoSwapImage Then Exit Sub
        If Form1.ThemeSelection = "Default" Then
            Form1.ModeSelectionToolStripMenuItem.Image = My.Resources.menustrip
        Else
            Form1.ModeSelectionToolStripMenuItem.Image = Form1.btmaindropdownicon
        End If
    End Sub

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' This is the same hide-and-reset step as on deactivation, so the menu image is put back
        ' whichever way the box is dismissed.
        Me.Visible = False
        If Form1.bNoSwapImage Then Exit Sub
        If Form1.ThemeSelection = "Default" Then
            Form1.ModeSelectionToolStripMenuItem.Image = My.Resources.menustrip
        Else
            Form1.ModeSelectionToolStripMenuItem.Image = Form1.btmaindropdownicon
        End If
    End Sub

    Private Sub OKButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.MouseHover
        If Form1.bNoSwapImage Then Exit Sub
        If Form1.ThemeSelection = "Default" Then
            OKButton.BackgroundImage = My.Resources.Image3
        Else
            OKButton.BackgroundImage = Form1.btbuttonhover
        End If
    End Sub

    Private Sub OKButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.MouseLeave
        If Form1.bNoSwapImage Then Exit Sub
        If Form1.ThemeSelection = "Default" Then
            OKButton.BackgroundImage = My.Resources.Image2
        Else
            OKButton.BackgroundImage = Form1.btstaticbutton
        End If
    End Sub

    ''' <summary>
    ''' Mouse movement sets the hover image at once, without waiting for the MouseHover delay.
    ''' </summary>
    Private Sub OKButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OKButton.MouseMove
        If Form1.bNoSwapImage Then Exit Sub
        If Form1.ThemeSelection = "Default" Then
            OKButton.BackgroundImage = My.Resources.Image3
        Else
            OKButton.BackgroundImage = Form1.btbuttonhover
        End If
    End Sub
End Class
