''' <summary>Writing a plugin (Command2) and appending to a multi-plugin (Command16).</summary>
Public Class PluginTests
    ''' <summary>
    ''' With an empty name this gives the Ships folder itself, which the required-fields test uses
    ''' to list the written files.
    ''' </summary>
    Private Shared Function ShipsFile(name As String) As String
        Return ProgramFile(Path.Combine("scripts", "Custom", "Ships", name))
    End Function

    ''' <summary>The script's lines without the blank ones.</summary>
    Private Shared Function Script(name As String) As String()
        ' Dropping blank lines lets the expected arrays ignore the spacing of the written script.
        Return File.ReadAllLines(ShipsFile(name)).Where(Function(l) l <> "").ToArray()
    End Function

    ''' <summary>
    ''' Queues "Yes" for the confirmation Command2 asks first, then returns the last message shown,
    ''' which is either the result or the first missing-field message.
    ''' </summary>
    Private Shared Function CreatePlugin(main As ZalneRex.Form1) As String
        Answers.Enqueue("Yes")
        ClickOn(main.Command2)
        Return Shown.Last()
    End Function

    <Fact>
    Public Sub CreateShipPluginWritesTheScriptAndClearsTheFields()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' With Check2 ticked, typing into Text1 is expected to copy the file name
                       ' into Text3 as the default ship name.
                       ClickOn(main.Check2)
                       main.Text1.Text = "Galaxy2"
                       Assert.Equal("Galaxy2", main.Text3.Text)
                       main.Text2.Text = "GalaxyIcon"
                       main.Text3.Text = "Galaxy Class"
                       main.Text4.Text = "Fed Ships"
                       ' The apostrophe and the trailing backslash test escaping: the description
                       ' is written inside single quotes, so each of them gets a backslash in the
                       ' script.
                       main.Text5.Text = "Kirk's ship, see ships\"
                       main.Text7.Text = "9"
                       main.Text8.Text = "6"
                       Assert.StartsWith("Create Ship Plugin: The plugin Galaxy2.py is written into the ships folder: ", CreatePlugin(main))
                       ' The whole expected script in order: header, imports, the names, the
                       ' species, the two menu groups, the definition call, the two warp speeds
                       ' with "+ 0.0" appended, the description, the menu registrations and the
                       ' copied details.
                       Assert.Equal({"##### Created by:", "##### Bridge Commander Ship Menu Creator v5.6", "import App", "import Foundation",
                                     "abbrev = 'Galaxy2'", "iconName = 'GalaxyIcon'", "longName = 'Galaxy Class'", "shipFile = 'Galaxy2'",
                                     "species = App.SPECIES_GALAXY", "# SubMenu", "menuGroup = 'Fed Ships'", "playerMenuGroup = 'Fed Ships'",
                                     "Foundation.ShipDef.Galaxy2 = Foundation.FedShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })",
                                     "Foundation.ShipDef.Galaxy2.fMaxWarp = 9 + 0.0   # 0.0 makes sure that the number is a decimal number",
                                     "Foundation.ShipDef.Galaxy2.fCruiseWarp = 6 + 0.0   # 0.0 makes sure that the number is a decimal number",
                                     "Foundation.ShipDef.Galaxy2.desc = 'Kirk\'s ship, see ships\\'",
                                     "if menuGroup:           Foundation.ShipDef.Galaxy2.RegisterQBShipMenu(menuGroup)",
                                     "if playerMenuGroup:     Foundation.ShipDef.Galaxy2.RegisterQBPlayerShipMenu(playerMenuGroup)",
                                     "if Foundation.shipList._keyList.has_key(longName):",
                                     "      Foundation.ShipDef.__dict__[longName].friendlyDetails[2] = Foundation.shipList[longName].friendlyDetails[2]",
                                     "      Foundation.ShipDef.__dict__[longName].enemyDetails[2] = Foundation.shipList[longName].enemyDetails[2]"},
                                    Script("Galaxy2.py"))
                       ' A successful write clears every field the test filled, and Text4, the
                       ' menu group, is checked for the same.
                       For Each box In {main.Text1, main.Text2, main.Text3, main.Text5, main.Text7, main.Text8}
                           Assert.Equal("", box.Text)
                       Next
                       Assert.Equal("", main.Text4.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RequiredFieldsAreCheckedInOrderAndStopTheWrite()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' With every field empty, the file name is the first thing reported.
                       Assert.Equal("Missing Information: Please enter the ship's file name.", CreatePlugin(main))
                       ' Each click adds two entries, the confirmation question and then the
                       ' missing-field message, so two more clicks give count + 4.
                       Dim count = Shown.Count
                       main.Text1.Text = "Ship"
                       ' Text3 is cleared after Text1 is set, so that the ship-name check is the
                       ' one reached.
                       main.Text3.Text = ""
                       Assert.Equal("Missing Information: Please enter the ship name.", CreatePlugin(main))
                       main.Text3.Text = "Name"
                       Assert.Equal("Missing Information: Please choose a menu group.", CreatePlugin(main))
                       Assert.Equal(count + 4, Shown.Count)
                       ' No failed attempt leaves a file in the Ships folder.
                       Assert.Empty(Directory.GetFiles(ShipsFile("")))
                       ' Answering No to the confirmation ends the command with a "no plugin"
                       ' message before any field is looked at.
                       Answers.Enqueue("No")
                       ClickOn(main.Command2)
                       Assert.Equal("Create Ship Plugin: No plugin has been created.", Shown.Last())
                   End Sub)
    End Sub

    <Fact>
    Public Sub EachMenuGroupWritesItsDefinitionAndSubMenuIsOptional()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ClickOn(main.Check1)
                       ' Each menu group is mapped to the Foundation definition class the script
                       ' must call; Breen Ships falls back to the plain ShipDef.
                       Dim groups As New Dictionary(Of String, String) From {
                           {"Bases", "StarBaseDef"}, {"Fed Ships", "FedShipDef"}, {"Card Ships", "CardShipDef"},
                           {"Klingon Ships", "KlingonShipDef"}, {"Ferengi Ships", "FerengiShipDef"}, {"Kessok Ships", "KessokShipDef"},
                           {"Romulan Ships", "RomulanShipDef"}, {"Dominion Ships", "DominionShipDef"}, {"Borg Ships", "BorgShipDef"},
                           {"Breen Ships", "ShipDef"}}
                       ' S.py is written again on each pass, and the fields are filled anew
                       ' because every write clears them.
                       For Each g In groups
                           main.Text1.Text = "S"
                           main.Text4.Text = g.Key
                           main.Text6.Text = "Sub"
                           CreatePlugin(main)
                           Dim lines = Script("S.py")
                           Assert.Contains("SubMenu = 'Sub'", lines)
                           Assert.Contains("Foundation.ShipDef.S = Foundation." & g.Value & "(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", lines)
                           ' Bases get an empty player menu group, so the script's "if
                           ' playerMenuGroup:" skips the player menu registration. Every other
                           ' group repeats its own name.
                           Assert.Contains(If(g.Key = "Bases", "playerMenuGroup = ''", "playerMenuGroup = '" & g.Key & "'"), lines)
                       Next
                       ' Text6 is now empty after the last write, so the submenu line is written
                       ' commented out and the SubMenu key is left out of the definition.
                       main.Text1.Text = "S"
                       main.Text4.Text = "Bases"
                       main.Text7.Text = "9"
                       CreatePlugin(main)
                       Dim plain = Script("S.py")
                       Assert.Contains("# SubMenu", plain)
                       Assert.Contains("Foundation.ShipDef.S = Foundation.StarBaseDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", plain)
                       ' With only Text7 given in this run, the max warp line is still written,
                       ' but commented out.
                       Assert.Contains("# Foundation.ShipDef.S.fMaxWarp", plain)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompleteTexturePairsAreCountedIntoTheIDSwap()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ClickOn(main.Check3)
                       ' The eight boxes form four pairs in order: Text9/10, Text11/12, Text13/14
                       ' and Text15/16.
                       Dim boxes = {main.Text9, main.Text10, main.Text11, main.Text12, main.Text13, main.Text14, main.Text15, main.Text16}
                       ' Each key spells the eight boxes, with '-' meaning empty. In "--x-cd--"
                       ' the pair Text11/12 holds only 'x' and is dropped, while Text13/14 gives
                       ' ['c', 'd']. Pairs appear in box order, so "abefcdgh" gives ab, ef, cd,
                       ' gh.
                       Dim cases As New Dictionary(Of String, String) From {
                           {"--x-cd--", "[['c', 'd']]"},
                           {"ab----gh", "[['a', 'b'], ['g', 'h']]"},
                           {"abef--gh", "[['a', 'b'], ['e', 'f'], ['g', 'h']]"},
                           {"abefcdgh", "[['a', 'b'], ['e', 'f'], ['c', 'd'], ['g', 'h']]"}}
                       For Each c In cases
                           main.Text1.Text = "T"
                           main.Text4.Text = "Fed Ships"
                           For i = 0 To 7
                               boxes(i).Text = If(c.Key(i) = "-"c, "", c.Key(i).ToString())
                           Next
                           CreatePlugin(main)
                           Dim lines = Script("T.py")
                           ' The ID swap function and its registration are the last four lines of
                           ' the script, named after the file name typed in Text1.
                           Assert.Equal({"def TIDSwap(self):", "      retval = {'Textures': " & c.Value & "}", "      return retval",
                                         "Foundation.ShipDef.T.__dict__['SDT Entry'] = TIDSwap"}, lines.Skip(lines.Length - 4))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExistingPluginIsReplacedOnlyAfterTheOverwriteQuestion()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' Form2.RadioButton1 is checked before writing; with it, an existing file
                       ' brings up the overwrite question.
                       Forms.Form2.RadioButton1.Checked = True
                       Directory.CreateDirectory(ShipsFile(""))
                       File.WriteAllText(ShipsFile("Old.py"), "kept")
                       main.Text1.Text = "Old"
                       main.Text4.Text = "Fed Ships"
                       ' The first answer confirms the write and the second declines the
                       ' overwrite, so the old content has to survive.
                       Answers.Enqueue("Yes") : Answers.Enqueue("No")
                       ClickOn(main.Command2)
                       Assert.Equal("Plugin Exists: A plugin with this file name already exists. Overwrite it?", Shown.Last())
                       Assert.Equal("kept", File.ReadAllText(ShipsFile("Old.py")))
                       Answers.Enqueue("Yes") : Answers.Enqueue("Yes")
                       ClickOn(main.Command2)
                       ' After blank lines are dropped, index 4 is the abbrev line of a freshly
                       ' written script, which shows the file was replaced.
                       Assert.Equal("abbrev = 'Old'", Script("Old.py")(4))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AppendToPluginAddsTheShipNamedInText17()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' Check4 switches Command16 to appending; Check3 adds the texture pair
                       ' Text9/Text10.
                       ClickOn(main.Check4)
                       ClickOn(main.Check3)
                       Directory.CreateDirectory(ShipsFile(""))
                       ' The plugin must already exist. Its first line stays first, so the ship is
                       ' added after the current text.
                       File.WriteAllText(ShipsFile("Pack.py"), "import App" & Environment.NewLine)
                       main.Text1.Text = "Pack"
                       main.Text17.Text = "Second"
                       main.Text3.Text = "Second Ship"
                       main.Text4.Text = "Romulan Ships"
                       main.Text5.Text = "It's"
                       main.Text9.Text = "a"
                       main.Text10.Text = "b"
                       Answers.Enqueue("Yes")
                       ClickOn(main.Command16)
                       Assert.StartsWith("Append To Plugin: The ship is appended to Pack.py in the ships folder: ", Shown.Last())
                       Dim lines = Script("Pack.py")
                       Assert.Equal("import App", lines(0))
                       ' The appended ship takes its abbrev and ShipDef name from Text17, while
                       ' Text1 only names the file being appended to.
                       Assert.Contains("abbrev = 'Second'", lines)
                       Assert.Contains("Foundation.ShipDef.Second.desc = 'It\'s'", lines)
                       Assert.Contains("Foundation.ShipDef.Second = Foundation.RomulanShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", lines)
                       ' The ID swap block closes the file and is named after Text17, not Text1.
                       Assert.Equal({"def SecondIDSwap(self):", "      retval = {'Textures': [['a', 'b']]}", "      return retval",
                                     "Foundation.ShipDef.Second.__dict__['SDT Entry'] = SecondIDSwap"}, lines.Skip(lines.Length - 4))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AppendToPluginStopsOnAMissingFileOrField()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ClickOn(main.Check4)
                       main.Text1.Text = "Pack"
                       main.Text3.Text = ""
                       Answers.Enqueue("Yes")
                       ClickOn(main.Command16)
                       ' A missing plugin file is reported before any field is looked at.
                       Assert.StartsWith("Plugin Not Found: The plugin Pack.py was not found in the ships folder: ", Shown.Last())
                       File.WriteAllText(ShipsFile("Pack.py"), "")
                       For Each expected In {"Please enter the file name of the ship to append.", "Please enter the ship name.", "Please choose a menu group."}
                           Answers.Enqueue("Yes")
                           ClickOn(main.Command16)
                           Assert.Equal("Missing Information: " & expected, Shown.Last())
                           ' After each message the field just reported is filled, Text17 first
                           ' and then Text3, so the next click reaches the next check.
                           If main.Text17.Text = "" Then main.Text17.Text = "Second" Else main.Text3.Text = "Name"
                       Next
                       ' No failed click appended anything to the empty plugin.
                       Assert.Equal("", File.ReadAllText(ShipsFile("Pack.py")))
                   End Sub)
    End Sub
End Class
