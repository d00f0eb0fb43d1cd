<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'You can modify it using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Check4 = New System.Windows.Forms.CheckBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Check3 = New System.Windows.Forms.CheckBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text4 = New System.Windows.Forms.ComboBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Text8 = New System.Windows.Forms.TextBox
        Me.Text9 = New System.Windows.Forms.TextBox
        Me.Text10 = New System.Windows.Forms.TextBox
        Me.Text11 = New System.Windows.Forms.TextBox
        Me.Text12 = New System.Windows.Forms.TextBox
        Me.Text13 = New System.Windows.Forms.TextBox
        Me.Text14 = New System.Windows.Forms.TextBox
        Me.Text15 = New System.Windows.Forms.TextBox
        Me.Text16 = New System.Windows.Forms.TextBox
        Me.Text17 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.Command6 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command9 = New System.Windows.Forms.Button
        Me.Command10 = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me.Command12 = New System.Windows.Forms.Button
        Me.Command13 = New System.Windows.Forms.Button
        Me.Command14 = New System.Windows.Forms.Button
        Me.Command15 = New System.Windows.Forms.Button
        Me.Command16 = New System.Windows.Forms.Button
        Me.Command17 = New System.Windows.Forms.Button
        Me.Command18 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip5 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip6 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip7 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip8 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip9 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip10 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip11 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip12 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip13 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip14 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip15 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip16 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip17 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip18 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip19 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip20 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip21 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip22 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip23 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip24 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip25 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip26 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip27 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip28 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip29 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip30 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip31 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip32 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip33 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip34 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip35 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ModeSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BCSMCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BCSMCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FastBCSMCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PluginEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BCSMCOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BCToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BCMPFixerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BCModUnpackerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoundDefPluginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupBCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FoundationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QBDescFixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LegalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitBCSMCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip36 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip37 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.ToolTip38 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip39 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip40 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip41 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip42 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip43 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip44 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip45 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip46 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip47 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip48 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip49 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.ToolTip50 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip51 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.ToolTip52 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.BCFoundationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NanoFX2FixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(174, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(299, 18)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Bridge Commander Ship Menu Creator"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(478, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(159, 18)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "-  by Nova Drydock"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(85, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Ship Py Filename:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.Check4)
        Me.GroupBox1.Controls.Add(Me.Check1)
        Me.GroupBox1.Controls.Add(Me.Check3)
        Me.GroupBox1.Controls.Add(Me.Check2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 442)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(766, 50)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Check To Enable Extra Options For Installed Mods and Advanced Options"
        '
        'Check4
        '
        Me.Check4.AutoSize = True
        Me.Check4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Check4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Check4.Location = New System.Drawing.Point(650, 20)
        Me.Check4.Name = "Check4"
        Me.Check4.Size = New System.Drawing.Size(95, 19)
        Me.Check4.TabIndex = 7
        Me.Check4.Text = "Multi Plugins"
        Me.Check4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Check4.UseVisualStyleBackColor = True
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Check1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Check1.Location = New System.Drawing.Point(20, 20)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(79, 19)
        Me.Check1.TabIndex = 4
        Me.Check1.Text = "SubMenu"
        Me.Check1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Check3
        '
        Me.Check3.AutoSize = True
        Me.Check3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Check3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Check3.Location = New System.Drawing.Point(440, 20)
        Me.Check3.Name = "Check3"
        Me.Check3.Size = New System.Drawing.Size(50, 19)
        Me.Check3.TabIndex = 6
        Me.Check3.Text = "SDT"
        Me.Check3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Check3.UseVisualStyleBackColor = True
        '
        'Check2
        '
        Me.Check2.AutoSize = True
        Me.Check2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Check2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Check2.Location = New System.Drawing.Point(230, 20)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(74, 19)
        Me.Check2.TabIndex = 5
        Me.Check2.Text = "CWS 2.0"
        Me.Check2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Check2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(85, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Icon Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(85, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Ship Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(85, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 15)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Menu Group:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(85, 295)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Ship Description:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(85, 355)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 15)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "SubMenu:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(460, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 15)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "CWS 2.0 - Max Warp Speed:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(460, 115)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(175, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "CWS 2.0 - Cruise Warp Speed:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(460, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(171, 15)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Skinning and Damaging Tool:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(460, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Textures to replace"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(627, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 15)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Texture replacements"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(460, 355)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(181, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Multi Plugins - Ship py filename:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.Black
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1.ForeColor = System.Drawing.Color.White
        Me.Text1.Location = New System.Drawing.Point(89, 75)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(178, 21)
        Me.Text1.TabIndex = 1
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.Black
        Me.Text2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text2.ForeColor = System.Drawing.Color.White
        Me.Text2.Location = New System.Drawing.Point(89, 135)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(178, 21)
        Me.Text2.TabIndex = 2
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.Black
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text3.ForeColor = System.Drawing.Color.White
        Me.Text3.Location = New System.Drawing.Point(89, 195)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(178, 21)
        Me.Text3.TabIndex = 3
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.Black
        Me.Text4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text4.ForeColor = System.Drawing.Color.White
        Me.Text4.FormattingEnabled = True
        Me.Text4.Location = New System.Drawing.Point(89, 255)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(178, 23)
        Me.Text4.TabIndex = 4
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.Black
        Me.Text5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text5.ForeColor = System.Drawing.Color.White
        Me.Text5.Location = New System.Drawing.Point(89, 315)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(178, 21)
        Me.Text5.TabIndex = 5
        '
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.Black
        Me.Text6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text6.ForeColor = System.Drawing.Color.White
        Me.Text6.Location = New System.Drawing.Point(89, 375)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(178, 21)
        Me.Text6.TabIndex = 6
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.Black
        Me.Text7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text7.ForeColor = System.Drawing.Color.White
        Me.Text7.Location = New System.Drawing.Point(463, 75)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(178, 21)
        Me.Text7.TabIndex = 7
        '
        'Text8
        '
        Me.Text8.BackColor = System.Drawing.Color.Black
        Me.Text8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text8.ForeColor = System.Drawing.Color.White
        Me.Text8.Location = New System.Drawing.Point(463, 135)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(178, 21)
        Me.Text8.TabIndex = 8
        '
        'Text9
        '
        Me.Text9.BackColor = System.Drawing.Color.Black
        Me.Text9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text9.ForeColor = System.Drawing.Color.White
        Me.Text9.Location = New System.Drawing.Point(463, 223)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(100, 21)
        Me.Text9.TabIndex = 9
        '
        'Text10
        '
        Me.Text10.BackColor = System.Drawing.Color.Black
        Me.Text10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text10.ForeColor = System.Drawing.Color.White
        Me.Text10.Location = New System.Drawing.Point(632, 223)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(100, 21)
        Me.Text10.TabIndex = 10
        '
        'Text11
        '
        Me.Text11.BackColor = System.Drawing.Color.Black
        Me.Text11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text11.ForeColor = System.Drawing.Color.White
        Me.Text11.Location = New System.Drawing.Point(463, 255)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(100, 21)
        Me.Text11.TabIndex = 11
        '
        'Text12
        '
        Me.Text12.BackColor = System.Drawing.Color.Black
        Me.Text12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text12.ForeColor = System.Drawing.Color.White
        Me.Text12.Location = New System.Drawing.Point(632, 255)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(100, 21)
        Me.Text12.TabIndex = 12
        '
        'Text13
        '
        Me.Text13.BackColor = System.Drawing.Color.Black
        Me.Text13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text13.ForeColor = System.Drawing.Color.White
        Me.Text13.Location = New System.Drawing.Point(463, 287)
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(100, 21)
        Me.Text13.TabIndex = 13
        '
        'Text14
        '
        Me.Text14.BackColor = System.Drawing.Color.Black
        Me.Text14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text14.ForeColor = System.Drawing.Color.White
        Me.Text14.Location = New System.Drawing.Point(632, 287)
        Me.Text14.Name = "Text14"
        Me.Text14.Size = New System.Drawing.Size(100, 21)
        Me.Text14.TabIndex = 14
        '
        'Text15
        '
        Me.Text15.BackColor = System.Drawing.Color.Black
        Me.Text15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text15.ForeColor = System.Drawing.Color.White
        Me.Text15.Location = New System.Drawing.Point(463, 319)
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(100, 21)
        Me.Text15.TabIndex = 15
        '
        'Text16
        '
        Me.Text16.BackColor = System.Drawing.Color.Black
        Me.Text16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text16.ForeColor = System.Drawing.Color.White
        Me.Text16.Location = New System.Drawing.Point(632, 319)
        Me.Text16.Name = "Text16"
        Me.Text16.Size = New System.Drawing.Size(100, 21)
        Me.Text16.TabIndex = 16
        '
        'Text17
        '
        Me.Text17.BackColor = System.Drawing.Color.Black
        Me.Text17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text17.ForeColor = System.Drawing.Color.White
        Me.Text17.Location = New System.Drawing.Point(463, 375)
        Me.Text17.Name = "Text17"
        Me.Text17.Size = New System.Drawing.Size(178, 21)
        Me.Text17.TabIndex = 17
        '
        'Command1
        '
        Me.Command1.BackgroundImage = My.Resources.Resources.Image2
        Me.Command1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Command1.ForeColor = System.Drawing.Color.White
        Me.Command1.Location = New System.Drawing.Point(655, 506)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(120, 40)
        Me.Command1.TabIndex = 36
        Me.Command1.Text = "Exit"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.BackgroundImage = My.Resources.Resources.Image2
        Me.Command2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Command2.Location = New System.Drawing.Point(12, 506)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(178, 40)
        Me.Command2.TabIndex = 33
        Me.Command2.Text = "Create Ship Plugin"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.BackgroundImage = My.Resources.Resources.Image2
        Me.Command3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command3.Location = New System.Drawing.Point(290, 75)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(50, 21)
        Me.Command3.TabIndex = 21
        Me.Command3.Text = "?"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.BackgroundImage = My.Resources.Resources.Image2
        Me.Command4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command4.Location = New System.Drawing.Point(290, 135)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(50, 21)
        Me.Command4.TabIndex = 22
        Me.Command4.Text = "?"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'Command5
        '
        Me.Command5.BackgroundImage = My.Resources.Resources.Image2
        Me.Command5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command5.Location = New System.Drawing.Point(290, 195)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(50, 21)
        Me.Command5.TabIndex = 23
        Me.Command5.Text = "?"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Command6
        '
        Me.Command6.BackgroundImage = My.Resources.Resources.Image2
        Me.Command6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command6.Location = New System.Drawing.Point(290, 255)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(50, 21)
        Me.Command6.TabIndex = 24
        Me.Command6.Text = "?"
        Me.Command6.UseVisualStyleBackColor = True
        '
        'Command7
        '
        Me.Command7.BackgroundImage = My.Resources.Resources.Image2
        Me.Command7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command7.Location = New System.Drawing.Point(290, 375)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(50, 21)
        Me.Command7.TabIndex = 26
        Me.Command7.Text = "?"
        Me.Command7.UseVisualStyleBackColor = True
        '
        'Command8
        '
        Me.Command8.BackgroundImage = My.Resources.Resources.Image2
        Me.Command8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command8.Location = New System.Drawing.Point(290, 315)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(50, 21)
        Me.Command8.TabIndex = 25
        Me.Command8.Text = "?"
        Me.Command8.UseVisualStyleBackColor = True
        '
        'Command9
        '
        Me.Command9.BackgroundImage = My.Resources.Resources.Image2
        Me.Command9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command9.Location = New System.Drawing.Point(664, 75)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(50, 21)
        Me.Command9.TabIndex = 27
        Me.Command9.Text = "?"
        Me.Command9.UseVisualStyleBackColor = True
        '
        'Command10
        '
        Me.Command10.BackgroundImage = My.Resources.Resources.Image2
        Me.Command10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command10.Location = New System.Drawing.Point(664, 135)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(50, 21)
        Me.Command10.TabIndex = 28
        Me.Command10.Text = "?"
        Me.Command10.UseVisualStyleBackColor = True
        '
        'Command11
        '
        Me.Command11.BackgroundImage = My.Resources.Resources.Image2
        Me.Command11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command11.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Command11.Location = New System.Drawing.Point(483, 506)
        Me.Command11.Name = "Command11"
        Me.Command11.Size = New System.Drawing.Size(120, 40)
        Me.Command11.TabIndex = 35
        Me.Command11.Text = "Reset Fields"
        Me.Command11.UseVisualStyleBackColor = True
        '
        'Command12
        '
        Me.Command12.BackgroundImage = My.Resources.Resources.Image2
        Me.Command12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command12.Location = New System.Drawing.Point(12, 75)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(60, 21)
        Me.Command12.TabIndex = 18
        Me.Command12.Text = "Locate"
        Me.Command12.UseVisualStyleBackColor = True
        '
        'Command13
        '
        Me.Command13.BackgroundImage = My.Resources.Resources.Image2
        Me.Command13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command13.Location = New System.Drawing.Point(12, 135)
        Me.Command13.Name = "Command13"
        Me.Command13.Size = New System.Drawing.Size(60, 21)
        Me.Command13.TabIndex = 19
        Me.Command13.Text = "Locate"
        Me.Command13.UseVisualStyleBackColor = True
        '
        'Command14
        '
        Me.Command14.BackgroundImage = My.Resources.Resources.Image2
        Me.Command14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command14.Font = New System.Drawing.Font("Arial", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Command14.Location = New System.Drawing.Point(576, 223)
        Me.Command14.Name = "Command14"
        Me.Command14.Size = New System.Drawing.Size(30, 117)
        Me.Command14.TabIndex = 29
        Me.Command14.Text = "?"
        Me.Command14.UseVisualStyleBackColor = True
        '
        'Command15
        '
        Me.Command15.BackgroundImage = My.Resources.Resources.Image2
        Me.Command15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command15.Font = New System.Drawing.Font("Arial", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Command15.Location = New System.Drawing.Point(745, 223)
        Me.Command15.Name = "Command15"
        Me.Command15.Size = New System.Drawing.Size(30, 117)
        Me.Command15.TabIndex = 30
        Me.Command15.Text = "?"
        Me.Command15.UseVisualStyleBackColor = True
        '
        'Command16
        '
        Me.Command16.BackgroundImage = My.Resources.Resources.Image2
        Me.Command16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command16.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Command16.Location = New System.Drawing.Point(242, 506)
        Me.Command16.Name = "Command16"
        Me.Command16.Size = New System.Drawing.Size(178, 40)
        Me.Command16.TabIndex = 34
        Me.Command16.Text = "Append to Plugin"
        Me.Command16.UseVisualStyleBackColor = True
        '
        'Command17
        '
        Me.Command17.BackgroundImage = My.Resources.Resources.Image2
        Me.Command17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command17.Location = New System.Drawing.Point(664, 375)
        Me.Command17.Name = "Command17"
        Me.Command17.Size = New System.Drawing.Size(50, 21)
        Me.Command17.TabIndex = 31
        Me.Command17.Text = "?"
        Me.Command17.UseVisualStyleBackColor = True
        '
        'Command18
        '
        Me.Command18.BackgroundImage = My.Resources.Resources.Image2
        Me.Command18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Command18.Location = New System.Drawing.Point(386, 375)
        Me.Command18.Name = "Command18"
        Me.Command18.Size = New System.Drawing.Size(60, 21)
        Me.Command18.TabIndex = 20
        Me.Command18.Text = "Locate"
        Me.Command18.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Locate"
        '
        'ToolTip2
        '
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.ToolTipTitle = "Locate"
        '
        'ToolTip3
        '
        Me.ToolTip3.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip3.ToolTipTitle = "Locate"
        '
        'ToolTip4
        '
        Me.ToolTip4.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip4.ToolTipTitle = "Ship Py Filename"
        '
        'ToolTip5
        '
        Me.ToolTip5.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip5.ToolTipTitle = "Icon Name"
        '
        'ToolTip6
        '
        Me.ToolTip6.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip6.ToolTipTitle = "Ship Name"
        '
        'ToolTip7
        '
        Me.ToolTip7.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip7.ToolTipTitle = "Menu Group"
        '
        'ToolTip8
        '
        Me.ToolTip8.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip8.ToolTipTitle = "Ship Description"
        '
        'ToolTip9
        '
        Me.ToolTip9.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip9.ToolTipTitle = "SubMenu"
        '
        'ToolTip10
        '
        Me.ToolTip10.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip10.ToolTipTitle = "CWS 2.0 - Max Warp Speed"
        '
        'ToolTip11
        '
        Me.ToolTip11.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip11.ToolTipTitle = "CWS 2.0 - Cruise Warp Speed"
        '
        'ToolTip12
        '
        Me.ToolTip12.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip12.ToolTipTitle = "Textures to replace"
        '
        'ToolTip13
        '
        Me.ToolTip13.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip13.ToolTipTitle = "Textures to replace"
        '
        'ToolTip14
        '
        Me.ToolTip14.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip14.ToolTipTitle = "Textures to replace"
        '
        'ToolTip15
        '
        Me.ToolTip15.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip15.ToolTipTitle = "Textures to replace"
        '
        'ToolTip16
        '
        Me.ToolTip16.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip16.ToolTipTitle = "Ship Py Filename"
        '
        'ToolTip17
        '
        Me.ToolTip17.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip17.ToolTipTitle = "Icon Name"
        '
        'ToolTip18
        '
        Me.ToolTip18.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip18.ToolTipTitle = "Ship Name"
        '
        'ToolTip19
        '
        Me.ToolTip19.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip19.ToolTipTitle = "Menu Group"
        '
        'ToolTip20
        '
        Me.ToolTip20.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip20.ToolTipTitle = "Ship Description"
        '
        'ToolTip21
        '
        Me.ToolTip21.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip21.ToolTipTitle = "SubMenu"
        '
        'ToolTip22
        '
        Me.ToolTip22.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip22.ToolTipTitle = "CWS 2.0 - Max Warp Speed"
        '
        'ToolTip23
        '
        Me.ToolTip23.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip23.ToolTipTitle = "CWS 2.0 - Cruise Warp Speed"
        '
        'ToolTip24
        '
        Me.ToolTip24.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip24.ToolTipTitle = "Textures to replace"
        '
        'ToolTip25
        '
        Me.ToolTip25.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip25.ToolTipTitle = "Texture replacements"
        '
        'ToolTip26
        '
        Me.ToolTip26.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip26.ToolTipTitle = "Texture replacements"
        '
        'ToolTip27
        '
        Me.ToolTip27.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip27.ToolTipTitle = "Texture replacements"
        '
        'ToolTip28
        '
        Me.ToolTip28.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip28.ToolTipTitle = "Texture replacements"
        '
        'ToolTip29
        '
        Me.ToolTip29.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip29.ToolTipTitle = "Texture replacements"
        '
        'ToolTip30
        '
        Me.ToolTip30.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip30.ToolTipTitle = "Multi Plugins - Ship py filename"
        '
        'ToolTip31
        '
        Me.ToolTip31.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip31.ToolTipTitle = "Multi Plugins - Ship py filename"
        '
        'ToolTip32
        '
        Me.ToolTip32.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip32.ToolTipTitle = "Exit"
        '
        'ToolTip33
        '
        Me.ToolTip33.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip33.ToolTipTitle = "Reset Fields"
        '
        'ToolTip34
        '
        Me.ToolTip34.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip34.ToolTipTitle = "Append to Plugin"
        '
        'ToolTip35
        '
        Me.ToolTip35.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip35.ToolTipTitle = "Create Ship Plugin"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModeSelectionToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(6, 9)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(217, 24)
        Me.MenuStrip1.TabIndex = 47
        Me.MenuStrip1.Text = "BCSMC Mode Selection"
        '
        'ModeSelectionToolStripMenuItem
        '
        Me.ModeSelectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCSMCToolStripMenuItem1, Me.BCToolsToolStripMenuItem, Me.FoundationToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ExitBCSMCToolStripMenuItem})
        Me.ModeSelectionToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ModeSelectionToolStripMenuItem.ForeColor = System.Drawing.Color.SkyBlue
        Me.ModeSelectionToolStripMenuItem.Image = My.Resources.Resources.menustrip
        Me.ModeSelectionToolStripMenuItem.Name = "ModeSelectionToolStripMenuItem"
        Me.ModeSelectionToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.ModeSelectionToolStripMenuItem.Text = "Mode: BCSMC"
        '
        'BCSMCToolStripMenuItem1
        '
        Me.BCSMCToolStripMenuItem1.BackColor = System.Drawing.Color.Transparent
        Me.BCSMCToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCSMCToolStripMenuItem, Me.FastBCSMCToolStripMenuItem, Me.PluginEditorToolStripMenuItem, Me.BCSMCOptionsToolStripMenuItem})
        Me.BCSMCToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.BCSMCToolStripMenuItem1.Image = My.Resources.Resources.menustrip3
        Me.BCSMCToolStripMenuItem1.Name = "BCSMCToolStripMenuItem1"
        Me.BCSMCToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.BCSMCToolStripMenuItem1.Text = "BCSMC"
        '
        'BCSMCToolStripMenuItem
        '
        Me.BCSMCToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BCSMCToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BCSMCToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.BCSMCToolStripMenuItem.Name = "BCSMCToolStripMenuItem"
        Me.BCSMCToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.BCSMCToolStripMenuItem.Text = "BCSMC"
        '
        'FastBCSMCToolStripMenuItem
        '
        Me.FastBCSMCToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FastBCSMCToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FastBCSMCToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.FastBCSMCToolStripMenuItem.Name = "FastBCSMCToolStripMenuItem"
        Me.FastBCSMCToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.FastBCSMCToolStripMenuItem.Text = "Fast BCSMC"
        '
        'PluginEditorToolStripMenuItem
        '
        Me.PluginEditorToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.PluginEditorToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PluginEditorToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.PluginEditorToolStripMenuItem.Name = "PluginEditorToolStripMenuItem"
        Me.PluginEditorToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.PluginEditorToolStripMenuItem.Text = "Plugin Editor"
        '
        'BCSMCOptionsToolStripMenuItem
        '
        Me.BCSMCOptionsToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BCSMCOptionsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BCSMCOptionsToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.BCSMCOptionsToolStripMenuItem.Name = "BCSMCOptionsToolStripMenuItem"
        Me.BCSMCOptionsToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.BCSMCOptionsToolStripMenuItem.Text = "BCSMC Options"
        '
        'BCToolsToolStripMenuItem
        '
        Me.BCToolsToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BCToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCMPFixerToolStripMenuItem, Me.BCModUnpackerToolStripMenuItem, Me.SoundDefPluginToolStripMenuItem, Me.BackupBCToolStripMenuItem})
        Me.BCToolsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BCToolsToolStripMenuItem.Image = My.Resources.Resources.menustrip3
        Me.BCToolsToolStripMenuItem.Name = "BCToolsToolStripMenuItem"
        Me.BCToolsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BCToolsToolStripMenuItem.Text = "BC Tools"
        '
        'BCMPFixerToolStripMenuItem
        '
        Me.BCMPFixerToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BCMPFixerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BCMPFixerToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.BCMPFixerToolStripMenuItem.Name = "BCMPFixerToolStripMenuItem"
        Me.BCMPFixerToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BCMPFixerToolStripMenuItem.Text = "BCMP Fixer"
        '
        'BCModUnpackerToolStripMenuItem
        '
        Me.BCModUnpackerToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BCModUnpackerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BCModUnpackerToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.BCModUnpackerToolStripMenuItem.Name = "BCModUnpackerToolStripMenuItem"
        Me.BCModUnpackerToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BCModUnpackerToolStripMenuItem.Text = "BCMod Unpacker"
        '
        'SoundDefPluginToolStripMenuItem
        '
        Me.SoundDefPluginToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.SoundDefPluginToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SoundDefPluginToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.SoundDefPluginToolStripMenuItem.Name = "SoundDefPluginToolStripMenuItem"
        Me.SoundDefPluginToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SoundDefPluginToolStripMenuItem.Text = "SoundDef Plugin"
        '
        'BackupBCToolStripMenuItem
        '
        Me.BackupBCToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BackupBCToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BackupBCToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.BackupBCToolStripMenuItem.Name = "BackupBCToolStripMenuItem"
        Me.BackupBCToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BackupBCToolStripMenuItem.Text = "Backup BC"
        '
        'FoundationToolStripMenuItem
        '
        Me.FoundationToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FoundationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCFoundationToolStripMenuItem, Me.QBDescFixToolStripMenuItem, Me.NanoFX2FixToolStripMenuItem})
        Me.FoundationToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FoundationToolStripMenuItem.Image = My.Resources.Resources.menustrip3
        Me.FoundationToolStripMenuItem.Name = "FoundationToolStripMenuItem"
        Me.FoundationToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FoundationToolStripMenuItem.Text = "Foundation"
        '
        'QBDescFixToolStripMenuItem
        '
        Me.QBDescFixToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.QBDescFixToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.QBDescFixToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.QBDescFixToolStripMenuItem.Name = "QBDescFixToolStripMenuItem"
        Me.QBDescFixToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.QBDescFixToolStripMenuItem.Text = "QB Desc Fix"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LegalToolStripMenuItem, Me.ManualToolStripMenuItem, Me.ReadmeToolStripMenuItem, Me.HomepageToolStripMenuItem, Me.SupportToolStripMenuItem, Me.UpdatesToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.HelpToolStripMenuItem.Image = My.Resources.Resources.menustrip3
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'LegalToolStripMenuItem
        '
        Me.LegalToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.LegalToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LegalToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.LegalToolStripMenuItem.Name = "LegalToolStripMenuItem"
        Me.LegalToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LegalToolStripMenuItem.Text = "Legal"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.ManualToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ManualToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ManualToolStripMenuItem.Text = "Manual"
        '
        'ReadmeToolStripMenuItem
        '
        Me.ReadmeToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.ReadmeToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ReadmeToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.ReadmeToolStripMenuItem.Name = "ReadmeToolStripMenuItem"
        Me.ReadmeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ReadmeToolStripMenuItem.Text = "Readme"
        '
        'HomepageToolStripMenuItem
        '
        Me.HomepageToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.HomepageToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.HomepageToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.HomepageToolStripMenuItem.Name = "HomepageToolStripMenuItem"
        Me.HomepageToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HomepageToolStripMenuItem.Text = "Homepage"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.SupportToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SupportToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SupportToolStripMenuItem.Text = "Support"
        '
        'UpdatesToolStripMenuItem
        '
        Me.UpdatesToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.UpdatesToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UpdatesToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.UpdatesToolStripMenuItem.Name = "UpdatesToolStripMenuItem"
        Me.UpdatesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UpdatesToolStripMenuItem.Text = "Updates"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitBCSMCToolStripMenuItem
        '
        Me.ExitBCSMCToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.ExitBCSMCToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ExitBCSMCToolStripMenuItem.Image = My.Resources.Resources.menustrip2
        Me.ExitBCSMCToolStripMenuItem.Name = "ExitBCSMCToolStripMenuItem"
        Me.ExitBCSMCToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitBCSMCToolStripMenuItem.Text = "Exit BCSMC"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.BackgroundImage = My.Resources.Resources.Image2
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(152, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(178, 40)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "Where To Fix?!"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.Black
        Me.RichTextBox1.DetectUrls = False
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.White
        Me.RichTextBox1.Location = New System.Drawing.Point(377, 93)
        Me.RichTextBox1.Multiline = False
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(245, 34)
        Me.RichTextBox1.TabIndex = 49
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = "Output Destination N/A"
        Me.RichTextBox1.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.BackgroundImage = My.Resources.Resources.Image2
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(152, 175)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 40)
        Me.Button2.TabIndex = 50
        Me.Button2.Text = "Fix My Installation!"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(190, 248)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 19)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Fix Log:"
        Me.Label15.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Black
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 18
        Me.ListBox1.Location = New System.Drawing.Point(194, 270)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(377, 274)
        Me.ListBox1.TabIndex = 52
        Me.ListBox1.TabStop = False
        Me.ListBox1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'ToolTip36
        '
        Me.ToolTip36.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip36.ToolTipTitle = "Where To Fix"
        '
        'ToolTip37
        '
        Me.ToolTip37.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip37.ToolTipTitle = "Fix My Installation"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.BackgroundImage = My.Resources.Resources.Image2
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(12, 117)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 21)
        Me.Button3.TabIndex = 57
        Me.Button3.Text = "Locate"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.BackgroundImage = My.Resources.Resources.Image2
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(290, 117)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 21)
        Me.Button4.TabIndex = 58
        Me.Button4.Text = "Locate"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.BackgroundImage = My.Resources.Resources.Image2
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.Location = New System.Drawing.Point(601, 268)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(183, 40)
        Me.Button5.TabIndex = 69
        Me.Button5.Text = "Create Plugins"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(75, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 16)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "Ship Py Filename:"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(353, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 16)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Icon Name:"
        Me.Label17.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(573, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(123, 16)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Ship Ingame Name:"
        Me.Label18.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(78, 117)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(195, 21)
        Me.TextBox1.TabIndex = 53
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Black
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(356, 117)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(195, 21)
        Me.TextBox2.TabIndex = 54
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Black
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.White
        Me.TextBox3.Location = New System.Drawing.Point(576, 117)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(195, 21)
        Me.TextBox3.TabIndex = 55
        Me.TextBox3.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.Black
        Me.ListBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListBox2.ForeColor = System.Drawing.Color.White
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Location = New System.Drawing.Point(12, 270)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(183, 244)
        Me.ListBox2.TabIndex = 62
        Me.ListBox2.TabStop = False
        Me.ListBox2.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.Color.Black
        Me.ListBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListBox3.ForeColor = System.Drawing.Color.White
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.HorizontalScrollbar = True
        Me.ListBox3.ItemHeight = 15
        Me.ListBox3.Location = New System.Drawing.Point(212, 270)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(183, 244)
        Me.ListBox3.TabIndex = 63
        Me.ListBox3.TabStop = False
        Me.ListBox3.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.Color.Black
        Me.ListBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListBox4.ForeColor = System.Drawing.Color.White
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.HorizontalScrollbar = True
        Me.ListBox4.ItemHeight = 15
        Me.ListBox4.Location = New System.Drawing.Point(412, 270)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(183, 244)
        Me.ListBox4.TabIndex = 64
        Me.ListBox4.TabStop = False
        Me.ListBox4.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.Black
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.White
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(78, 175)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(195, 23)
        Me.ComboBox1.TabIndex = 56
        Me.ComboBox1.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(75, 157)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 16)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "Ingame Menu:"
        Me.Label19.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.SkyBlue
        Me.CheckBox1.Location = New System.Drawing.Point(668, 11)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(107, 18)
        Me.CheckBox1.TabIndex = 67
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Transparency"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImage = My.Resources.Resources.Image2
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button6.Location = New System.Drawing.Point(546, 175)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 40)
        Me.Button6.TabIndex = 68
        Me.Button6.Text = "Help"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.BackgroundImage = My.Resources.Resources.Image2
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Location = New System.Drawing.Point(576, 175)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(195, 23)
        Me.Button7.TabIndex = 72
        Me.Button7.Text = "Help"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button8
        '
        Me.Button8.BackgroundImage = My.Resources.Resources.Image2
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button8.Location = New System.Drawing.Point(356, 175)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(195, 23)
        Me.Button8.TabIndex = 59
        Me.Button8.Text = "Append To List"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'ToolTip38
        '
        Me.ToolTip38.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip38.ToolTipTitle = "Ship Py Filename"
        '
        'ToolTip39
        '
        Me.ToolTip39.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip39.ToolTipTitle = "Icon Name"
        '
        'ToolTip40
        '
        Me.ToolTip40.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip40.ToolTipTitle = "Ship Ingame Name"
        '
        'ToolTip41
        '
        Me.ToolTip41.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip41.ToolTipTitle = "Ingame Menu"
        '
        'ToolTip42
        '
        Me.ToolTip42.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip42.ToolTipTitle = "Locate"
        '
        'ToolTip43
        '
        Me.ToolTip43.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip43.ToolTipTitle = "Locate"
        '
        'ToolTip44
        '
        Me.ToolTip44.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip44.ToolTipTitle = "Shipy Py Filename"
        '
        'ToolTip45
        '
        Me.ToolTip45.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip45.ToolTipTitle = "Icon Name"
        '
        'ToolTip46
        '
        Me.ToolTip46.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip46.ToolTipTitle = "Ship Ingame Name"
        '
        'ToolTip47
        '
        Me.ToolTip47.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip47.ToolTipTitle = "Ingame Name"
        '
        'ToolTip48
        '
        Me.ToolTip48.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip48.ToolTipTitle = "Append To List"
        '
        'ToolTip49
        '
        Me.ToolTip49.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip49.ToolTipTitle = "Create Plugins"
        '
        'Button9
        '
        Me.Button9.BackgroundImage = My.Resources.Resources.Image2
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button9.Location = New System.Drawing.Point(601, 390)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(183, 40)
        Me.Button9.TabIndex = 71
        Me.Button9.Text = "Reset"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.BackgroundImage = My.Resources.Resources.Image2
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button10.Location = New System.Drawing.Point(601, 329)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(183, 40)
        Me.Button10.TabIndex = 70
        Me.Button10.Text = "Remove Selected"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'ToolTip50
        '
        Me.ToolTip50.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip50.ToolTipTitle = "Remove Selected"
        '
        'ToolTip51
        '
        Me.ToolTip51.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip51.ToolTipTitle = "Reset"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(57, 252)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 16)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Py Filename"
        Me.Label20.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(262, 252)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 16)
        Me.Label21.TabIndex = 74
        Me.Label21.Text = "Icon Name"
        Me.Label21.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(462, 252)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 16)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "Ship Name"
        Me.Label22.Visible = False
        '
        'Button11
        '
        Me.Button11.BackgroundImage = My.Resources.Resources.Image2
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button11.Location = New System.Drawing.Point(242, 506)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(178, 40)
        Me.Button11.TabIndex = 34
        Me.Button11.Text = "Load"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'ToolTip52
        '
        Me.ToolTip52.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip52.ToolTipTitle = "Load"
        '
        'Timer3
        '
        Me.Timer3.Interval = 1
        '
        'Timer4
        '
        Me.Timer4.Interval = 1
        '
        'Timer5
        '
        Me.Timer5.Interval = 1
        '
        'Timer6
        '
        Me.Timer6.Interval = 1
        '
        'BCFoundationToolStripMenuItem
        '
        Me.BCFoundationToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BCFoundationToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BCFoundationToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.BCFoundationToolStripMenuItem.Name = "BCFoundationToolStripMenuItem"
        Me.BCFoundationToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.BCFoundationToolStripMenuItem.Text = "BC Foundation"
        '
        'NanoFX2FixToolStripMenuItem
        '
        Me.NanoFX2FixToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.NanoFX2FixToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.NanoFX2FixToolStripMenuItem.Image = My.Resources.Resources.menustrip4
        Me.NanoFX2FixToolStripMenuItem.Name = "NanoFX2FixToolStripMenuItem"
        Me.NanoFX2FixToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.NanoFX2FixToolStripMenuItem.Text = "NanoFX 2 Fix"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._5656
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(790, 564)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Command18)
        Me.Controls.Add(Me.Command17)
        Me.Controls.Add(Me.Command16)
        Me.Controls.Add(Me.Command15)
        Me.Controls.Add(Me.Command14)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Command10)
        Me.Controls.Add(Me.Command9)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Text17)
        Me.Controls.Add(Me.Text16)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BCSMC v5.6"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents Command8 As System.Windows.Forms.Button
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents Command12 As System.Windows.Forms.Button
    Friend WithEvents Command13 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ModeSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip4 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip5 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip6 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip7 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip8 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip9 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip10 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip11 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip12 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip13 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip14 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip15 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip16 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip17 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip18 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip19 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip20 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip21 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip22 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip23 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip24 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip25 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip26 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip27 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip28 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip29 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip30 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip31 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip32 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip33 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip34 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip35 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip36 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip37 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip38 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip39 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip40 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip41 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip42 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip43 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip44 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip45 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip46 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip47 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip48 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip49 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip50 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip51 As System.Windows.Forms.ToolTip
End Class
