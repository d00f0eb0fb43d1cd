Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public version As String = "v5.6"
    Public skinarr As New ArrayList
    ''' <summary>
    ''' True while OverrideDefaultImages swaps the skin images, so the hover handlers leave them.
    ''' </summary>
    Public bNoSwapImage As Boolean
    Public btpreview As Bitmap
    Public btbackground As Bitmap
    Public btstaticbutton As Bitmap
    Public btbuttonhover As Bitmap
    Public btmaindropdownicon As Bitmap
    Public btexpandmenusicon As Bitmap
    Public btselectoptionicon As Bitmap
    Public btexitbcsmcicon As Bitmap

    ''' <summary>
    ''' Checks the Form2 radio button of the mode from options.ini, so SaveSettings3 saves it back,
    ''' and shows that mode through its menu handler.
    ''' </summary>
    Public Sub HandleModeSelection(ByVal mode As String)
        If mode = "Fast BCSMC" Then
            Form2.RadioButton4.Checked = True
            FastBCSMCToolStripMenuItem_Click(Me, EventArgs.Empty)
        ElseIf mode = "Plugin Editor" Then
            Form2.RadioButton5.Checked = True
            BCSMCToolStripMenuItem_Click(Me, EventArgs.Empty)
        ElseIf mode = "BCMP Fixer" Then
            Form2.RadioButton6.Checked = True
            BCMPFixerToolStripMenuItem_Click(Me, EventArgs.Empty)
        Else
            Form2.RadioButton3.Checked = True
            BCSMCToolStripMenuItem_Click(Me, EventArgs.Empty)
        End If
    End Sub

End Class
