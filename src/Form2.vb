Public Class Form2
    ''' <summary>
    ''' True while Form1_Load fills and selects ListBox1 (languages) and ListBox2 (skins).
    ''' </summary>
    Public bKillListBox As Boolean
    Public bKillListBox2 As Boolean
End Class
