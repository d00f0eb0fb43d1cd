Partial Public Class Form1


    ''' <summary>
    ''' This is the save handler. After a Yes it checks for the target file and the required fields,
    ''' then writes the plugin lines to Text1 plus .py. Every SaveText call names that same file, in
    ''' the order the lines make up the script.
    ''' </summary>
    Private Sub Command16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command16.Click
        'Save
        If MsgBox(lngarr(111).ToString, MsgBoxStyle.YesNo, lngarr(110).ToString) = MsgBoxResult.Yes Then
            ' Status starts True and only an empty required field sets it False; the block that
            ' writes lines runs only while it is still True. SubMenu starts True and is cleared
            ' only when Text6 is empty. Each group branch then reads it to pick between its two
            ' definition lines.
            Dim Status As Boolean = True, SubMenu As Boolean = True
            ' CreatePath runs before the existence check, so it runs even when the save stops
            ' there.
            Call CreatePath()
            ' The script file must already exist. If it does not, the user sees the file name and
            ' the location from Form2.TextBox1, and nothing is written.
            If FileExists(Text1.Text & ".py") = False Then
                ' Every prompt in this handler takes its body text and caption from numbered
                ' lngarr entries. Here entries 112 and 113 frame the file name and the folder, and
                ' 114 is the caption. Changing a message means changing lngarr, not this code.
                MsgBox(lngarr(112).ToString & " " & Text1.Text & ".py " & lngarr(113).ToString & ": " & Form2.TextBox1.Text, MsgBoxStyle.Critical, lngarr(114).ToString)
                ' Returning here also skips the Form2.RadioButton1 prompt and the field checks.
                ' Any folder that CreatePath has just made stays in place.
                Exit Sub
            Else
                ' With Form2.RadioButton1 checked, a second Yes/No is required, and No ends the
                ' save before any line is written.
                If Form2.RadioButton1.Checked = True Then
                    ' result holds the MsgBoxResult of the second prompt. Only No is tested, so
                    ' any other answer lets the save go on to the field checks.
                    Dim result = MsgBox(lngarr(116).ToString, MsgBoxStyle.YesNo, lngarr(115).ToString)
                    If result = MsgBoxResult.No Then
                        ' This return comes after CreatePath and the existence check but before
                        ' the required fields are looked at. A user who answers No here therefore
                        ' gets no message about an empty field.
                        Exit Sub
                    End If
                End If
                ' The required fields are checked in this order: Text17, Text3, Text4. Only the
                ' first empty one gets a message, because Status is already false for the rest.
                ' If any of them is empty, nothing is written.
                If Text17.Text = "" Then
                    ' Text17 is tested first, so while Status is still True here, its message is
                    ' always the one shown when Text17 is empty.
                    If Status = True Then
                        ' lngarr(117) is the caption shared by all three field messages. Each
                        ' field has its own body text: 118, 119 and 120.
                        MsgBox(lngarr(118).ToString, MsgBoxStyle.Critical, lngarr(117).ToString)
                    End If
                    ' Nothing later sets Status back to True, so one empty field is enough to stop
                    ' every write below.
                    Status = False
                End If
                ' Text3 becomes longName, which the generated script later uses as its lookup key.
                ' The test compares with the empty string only, so a box that holds nothing but
                ' spaces counts as filled and passes.
                If Text3.Text = "" Then
                    If Status = True Then
                        ' This message appears only when Text17 was filled, because an empty
                        ' Text17 has already cleared Status.
                        MsgBox(lngarr(119).ToString, MsgBoxStyle.Critical, lngarr(117).ToString)
                    End If
                    Status = False
                End If
                ' Text4 is the last required field. It fills menuGroup and, by exact text, selects
                ' which definition class the branch chain below writes.
                If Text4.Text = "" Then
                    If Status = True Then
                        ' Example: Text17 filled, Text3 and Text4 both empty. Entry 119 is shown
                        ' for Text3, and this message is skipped because Status is already False.
                        MsgBox(lngarr(120).ToString, MsgBoxStyle.Critical, lngarr(117).ToString)
                    End If
                    Status = False
                End If

                ' This message appears before the first line is written, once all three required
                ' fields are filled.
                If Status = True Then
                    ' The lines are written once this message is closed. SaveText opens the file
                    ' with AppendText and closes it for every line, so the new block is added
                    ' after whatever the file already holds. Saving the same form twice adds a
                    ' second block and does not replace the first.
                    MsgBox(lngarr(121).ToString & " " & Text1.Text & ".py " & lngarr(122).ToString & ": " & Form2.TextBox1.Text, MsgBoxStyle.Information, lngarr(123).ToString)

                    'Save
                    SaveText("", Text1.Text & ".py")

                    ' Together with the line above, three blank lines separate the new block from
                    ' the existing script text it is appended to.
                    SaveText("", Text1.Text & ".py")
                    SaveText("", Text1.Text & ".py")
                    ' These header comment lines carry the version text into the script.
                    SaveText("##### Multi-Plugin data saved by:", Text1.Text & ".py")
                    SaveText("##### Bridge Commander Ship Menu Creator " & version, Text1.Text & ".py")
                    ' Three blank lines separate the two header comment lines from the variable
                    ' assignments that follow.
                    SaveText("", Text1.Text & ".py")
                    SaveText("", Text1.Text & ".py")
                    SaveText("", Text1.Text & ".py")

                    ' Field values are placed between single quotes in the Python source, so a
                    ' single quote would end the string; the icon name, ship name and description
                    ' are escaped by PythonText. abbrev and shipFile both take Text17.
                    SaveText("abbrev = '" & Text17.Text & "'", Text1.Text & ".py")
                    ' PythonText doubles each backslash and puts a backslash before each single
                    ' quote. An icon name typed as a'b is written as iconName = 'a\'b', which
                    ' Python reads back as a'b.
                    SaveText("iconName = '" & PythonText(Text2.Text) & "'", Text1.Text & ".py")
                    ' longName gets the same escaping. After Python reads the string, its value is
                    ' the plain Text3 text, and the has_key test near the end looks up that value.
                    SaveText("longName = '" & PythonText(Text3.Text) & "'", Text1.Text & ".py")
                    ' Text17 is used unchanged in several roles: the abbrev and shipFile strings,
                    ' the attribute name after Foundation.ShipDef., and the prefix of the IDSwap
                    ' function name. As an attribute and function name it has to be a valid Python
                    ' identifier. For example, Galaxy yields Foundation.ShipDef.Galaxy and
                    ' GalaxyIDSwap.
                    SaveText("shipFile = '" & Text17.Text & "'", Text1.Text & ".py")
                    ' species is always App.SPECIES_GALAXY, whatever the form holds.
                    SaveText("species = App.SPECIES_GALAXY", Text1.Text & ".py")
                    ' An empty Text6 writes only a commented placeholder and clears SubMenu. The
                    ' generated script then never assigns SubMenu, so the definition below must
                    ' not pass it.
                    If Text6.Text = "" Then
                        SaveText("# SubMenu", Text1.Text & ".py")
                        ' From here on, SubMenu is read only by the SubMenu = True tests. Each
                        ' group branch uses that test to choose the dictionary without the SubMenu
                        ' key.
                        SubMenu = False
                    Else
                        ' Text6 goes between single quotes as typed, without passing through
                        ' PythonText.
                        SaveText("SubMenu = '" & Text6.Text & "'", Text1.Text & ".py")
                    End If

                    ' Text4 must match exactly, case included. Any other text falls to the generic
                    ' Foundation.ShipDef in the final Else. Apart from Bases, the branches differ
                    ' only in the definition class they write.
                    If Text4.Text = "Bases" Then
                        ' This branch is reached only when Text4 equals Bases exactly, so
                        ' menuGroup here always holds that literal text.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        ' For Bases, playerMenuGroup is left empty so that the if playerMenuGroup
                        ' guard below skips the player-ship registration.
                        SaveText("playerMenuGroup = ''", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        ' The same test is repeated in every branch. With SubMenu True, the
                        ' dictionary gets a fourth key, 'SubMenu', whose value is the Python
                        ' variable written above. With SubMenu False, the key is left out, so the
                        ' script never refers to a name it did not assign.
                        If SubMenu = True Then
                            ' Bases is the only group whose definition is built with
                            ' Foundation.StarBaseDef. The result is bound as an attribute on
                            ' Foundation.ShipDef, named by Text17, and the later lines of the
                            ' script read it back through that name.
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.StarBaseDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            ' This is the same StarBaseDef call with only the three keys name,
                            ' iconName and shipFile.
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.StarBaseDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        ' Bases always gets both warp lines commented out, so Text7 and Text8 are
                        ' not used in this branch.
                        SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        ' The description is also single-quoted, so Text5 must fit on one line.
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Fed Ships" Then
                        ' Eight named groups follow: Fed, Card, Klingon, Ferengi, Kessok, Romulan,
                        ' Dominion and Borg. They write the same lines in the same order, and both
                        ' menuGroup and playerMenuGroup take Text4, so these ships are registered
                        ' in both menus.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        ' A non-empty playerMenuGroup lets the second registration guard near the
                        ' end run RegisterQBPlayerShipMenu for this ship.
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            ' Foundation.FedShipDef is the class this branch writes. The SubMenu
                            ' test chooses between the two dictionary forms, exactly as in the
                            ' Bases branch.
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.FedShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.FedShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        ' An empty Text7 writes only a commented name with no value, so the script
                        ' assigns no fMaxWarp for this ship.
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            ' Text7 goes into the script as Python source, not as a quoted string,
                            ' so it has to be a plain number. Adding 0.0 makes the result a float
                            ' in Python: 9 becomes 9.0. An empty Text7 writes the commented line
                            ' instead.
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        ' Text8 is tested on its own, apart from Text7, so either warp line can
                        ' carry a value while the other stays commented.
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            ' Text8 follows the same rule as Text7: it is written unquoted, and
                            ' 0.0 is added so an entry of 6 yields 6.0.
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        ' In each branch the description line comes last, just before the shared
                        ' blank lines and registration lines.
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Card Ships" Then
                        ' Card Ships writes the same lines as Fed Ships, except that the
                        ' definition class is Foundation.CardShipDef.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.CardShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.CardShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            ' Example: a Text7 of 9 writes fMaxWarp = 9 + 0.0, which Python
                            ' evaluates to the float 9.0. A value of 9.5 stays 9.5, since adding
                            ' 0.0 changes only the type of whole numbers.
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Klingon Ships" Then
                        ' Klingon Ships follows the Fed Ships pattern, with
                        ' Foundation.KlingonShipDef as the class.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.KlingonShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.KlingonShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            ' Example: a Text8 of 7 becomes 7 + 0.0, which is 7.0 in Python.
                            ' Because the text is written unquoted, something like warp 7 would
                            ' make that line invalid Python.
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Ferengi Ships" Then
                        ' Ferengi Ships follows the Fed Ships pattern, with
                        ' Foundation.FerengiShipDef as the class.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.FerengiShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.FerengiShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Kessok Ships" Then
                        ' Kessok Ships follows the Fed Ships pattern, with
                        ' Foundation.KessokShipDef as the class.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.KessokShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.KessokShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Romulan Ships" Then
                        ' Romulan Ships follows the Fed Ships pattern, with
                        ' Foundation.RomulanShipDef as the class.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.RomulanShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.RomulanShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Dominion Ships" Then
                        ' Dominion Ships follows the Fed Ships pattern, with
                        ' Foundation.DominionShipDef as the class.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.DominionShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.DominionShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    ElseIf Text4.Text = "Borg Ships" Then
                        ' Borg Ships is the last named group and follows the Fed Ships pattern,
                        ' with Foundation.BorgShipDef as the class.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.BorgShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.BorgShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    Else
                        ' Any Text4 that is not one of the nine exact names above lands here, for
                        ' example fed ships in lower case or Fed Ships with a trailing space. It
                        ' is still written as both menu groups.
                        SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If SubMenu = True Then
                            ' Here the class is Foundation.ShipDef itself, the same object on
                            ' which the new definition is stored as the attribute named by Text17.
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.ShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & " = Foundation.ShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
                        End If
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        If Text7.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fMaxWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        If Text8.Text = "" Then
                            SaveText("# Foundation.ShipDef." & Text17.Text & ".fCruiseWarp", Text1.Text & ".py")
                        Else
                            SaveText("Foundation.ShipDef." & Text17.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
                        End If
                        ' Every branch in the chain ends with exactly one desc line, so the lines
                        ' after End If always follow a description.
                        SaveText("Foundation.ShipDef." & Text17.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
                    End If

                    ' These blank lines come after End If, so they are written for every value of
                    ' Text4.
                    SaveText("", Text1.Text & ".py")
                    SaveText("", Text1.Text & ".py")
                    ' Each registration runs in the generated script only when its group string is
                    ' non-empty. The extra spaces only align the two lines.
                    SaveText("if menuGroup:           Foundation.ShipDef." & Text17.Text & ".RegisterQBShipMenu(menuGroup)", Text1.Text & ".py")
                    ' For Bases this line is written as well, but playerMenuGroup is the empty
                    ' string there. The guard is then false when the script runs, and the
                    ' player-ship menu call is skipped.
                    SaveText("if playerMenuGroup:     Foundation.ShipDef." & Text17.Text & ".RegisterQBPlayerShipMenu(playerMenuGroup)", Text1.Text & ".py")
                    SaveText("", Text1.Text & ".py")
                    SaveText("", Text1.Text & ".py")
                    ' has_key is the Python 2 dictionary test. When shipList already holds an
                    ' entry under longName, the third item of its friendlyDetails and enemyDetails
                    ' is copied onto the definition. The six-space indent makes the next two lines
                    ' the body of this if, so they must keep the same indent.
                    SaveText("if Foundation.shipList._keyList.has_key(longName):", Text1.Text & ".py")
                    SaveText("      Foundation.ShipDef.__dict__[longName].friendlyDetails[2] = Foundation.shipList[longName].friendlyDetails[2]", Text1.Text & ".py")
                    ' This is the last line written when no texture pair is complete. The IDSwap
                    ' block below adds lines only when at least one pair has both boxes filled.
                    SaveText("      Foundation.ShipDef.__dict__[longName].enemyDetails[2] = Foundation.shipList[longName].enemyDetails[2]", Text1.Text & ".py")

                    'IDSwap
                    Dim TexCounted As Integer = 0

                    ' TexCounted counts the complete pairs among Text9/Text10, Text11/Text12,
                    ' Text13/Text14 and Text15/Text16. A pair with only one box filled is neither
                    ' counted nor written. If no pair is complete, TexCounted stays 0, none of the
                    ' tests below match, and the script ends with the shipList lines.
                    If Not Text9.Text = "" And Not Text10.Text = "" Then
                        TexCounted = TexCounted + 1
                    End If
                    ' The second pair, Text11 and Text12, is counted the same way, and only when
                    ' both boxes hold text.
                    If Not Text11.Text = "" And Not Text12.Text = "" Then
                        TexCounted = TexCounted + 1
                    End If
                    If Not Text13.Text = "" And Not Text14.Text = "" Then
                        TexCounted = TexCounted + 1
                    End If
                    ' After the fourth pair test, TexCounted is between 0 and 4, and it selects
                    ' which of the four blocks below writes the Textures list.
                    If Not Text15.Text = "" And Not Text16.Text = "" Then
                        TexCounted = TexCounted + 1
                    End If

                    ' With one complete pair, the first filled pair in box order is written, and
                    ' the ElseIf chain stops at that match.
                    If TexCounted = 1 Then
                        ' Example: only Text13 and Text14 are filled, so TexCounted is 1. The
                        ' first two tests fail, and the third branch writes that pair alone.
                        If Not Text9.Text = "" And Not Text10.Text = "" Then
                            ' Three blank lines separate the IDSwap block from the shipList lines
                            ' above. Every branch below writes the same nine-line block and
                            ' differs only in the pairs inside the Textures list.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            ' The function name joins Text17 and IDSwap. The assignment at the end
                            ' of the block uses the same join, so the two lines must change
                            ' together.
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            ' Textures is a list of two-item lists, one per swap, each holding the
                            ' strings from a pair of boxes.
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "']]}", Text1.Text & ".py")
                            ' return uses the same six-space indent as retval, which keeps both
                            ' lines inside the function body.
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            ' The function object itself, not a call to it, is stored under the
                            ' key 'SDT Entry' in the __dict__ of the definition attribute named by
                            ' Text17.
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text11.Text = "" And Not Text12.Text = "" Then
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            ' This branch is reached only when Text9/Text10 is incomplete, which
                            ' makes Text11/Text12 the first complete pair.
                            SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text13.Text = "" And Not Text14.Text = "" Then
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            ' Text13/Text14 is written here only when neither of the two earlier
                            ' pairs is complete.
                            SaveText("      retval = {'Textures': [['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text15.Text = "" And Not Text16.Text = "" Then
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            ' Text15/Text16 is the last possibility: with TexCounted at 1 and the
                            ' first three pairs incomplete, this test always matches.
                            SaveText("      retval = {'Textures': [['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        End If
                    ElseIf TexCounted = 2 Then
                        ' With exactly two complete pairs, exactly one of these six combinations
                        ' matches. The pairs are always listed in box order.
                        If Not Text9.Text = "" And Not Text10.Text = "" And Not Text11.Text = "" And Not Text12.Text = "" Then
                            ' The first of the six two-pair combinations covers pairs 1 and 2. The
                            ' box texts go into the list as they stand, each between single
                            ' quotes.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text9.Text = "" And Not Text10.Text = "" And Not Text13.Text = "" And Not Text14.Text = "" Then
                            ' Example: filling Text9, Text10, Text13 and Text14 gives TexCounted
                            ' 2. The test above fails on Text11, and this branch writes pairs 1
                            ' and 3.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text9.Text = "" And Not Text10.Text = "" And Not Text15.Text = "" And Not Text16.Text = "" Then
                            ' Pairs 1 and 4 are written here, with Text9/Text10 first, keeping box
                            ' order.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text11.Text = "" And Not Text12.Text = "" And Not Text13.Text = "" And Not Text14.Text = "" Then
                            ' This branch covers pairs 2 and 3. It is reached only when pair 1 is
                            ' incomplete, because every combination that includes pair 1 was
                            ' tested above.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text11.Text = "" And Not Text12.Text = "" And Not Text15.Text = "" And Not Text16.Text = "" Then
                            ' This branch covers pairs 2 and 4.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf Not Text13.Text = "" And Not Text14.Text = "" And Not Text15.Text = "" And Not Text16.Text = "" Then
                            ' Pairs 3 and 4 is the last combination. By this point both pair 1 and
                            ' pair 2 must be incomplete.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        End If
                    ElseIf TexCounted = 3 Then
                        ' With exactly three complete pairs, each counter tallies one three-pair
                        ' set. zaehler1 covers pairs 1-3, zaehler2 pairs 2-4, zaehler3 pairs 1, 3
                        ' and 4, and zaehler4 pairs 1, 2 and 4. Only the set that leaves out the
                        ' empty pair reaches 3. For example, with pairs 1, 2 and 4 filled the
                        ' counters end at 2, 2, 2 and 3, so the zaehler4 branch writes them.
                        Dim zaehler1, zaehler2, zaehler3, zaehler4 As Integer

                        ' All four counters start at zero here. Each pair test below then adds one
                        ' to each of the three counters whose sets include that pair.
                        zaehler1 = 0
                        zaehler2 = 0
                        zaehler3 = 0
                        zaehler4 = 0
                        If Not Text9.Text = "" And Not Text10.Text = "" Then
                            zaehler1 = zaehler1 + 1
                            zaehler3 = zaehler3 + 1
                            zaehler4 = zaehler4 + 1
                        End If
                        If Not Text11.Text = "" And Not Text12.Text = "" Then
                            zaehler1 = zaehler1 + 1
                            zaehler2 = zaehler2 + 1
                            zaehler4 = zaehler4 + 1
                        End If
                        If Not Text13.Text = "" And Not Text14.Text = "" Then
                            zaehler1 = zaehler1 + 1
                            zaehler2 = zaehler2 + 1
                            zaehler3 = zaehler3 + 1
                        End If
                        If Not Text15.Text = "" And Not Text16.Text = "" Then
                            zaehler2 = zaehler2 + 1
                            zaehler3 = zaehler3 + 1
                            zaehler4 = zaehler4 + 1
                        End If
                        ' When three pairs are complete, exactly one of these four tests holds.
                        If zaehler1 = 3 Then
                            ' zaehler1 equal to 3 means pairs 1 to 3 are complete and pair 4 is
                            ' the empty one.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf zaehler2 = 3 Then
                            ' Example: pairs 2, 3 and 4 are filled, so the counters end at 2, 3, 2
                            ' and 2. Only this test holds, and Text11 through Text16 are written.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf zaehler3 = 3 Then
                            ' zaehler3 reaches 3 only when pair 2 is the empty one, so Text11 and
                            ' Text12 are left out of the list.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        ElseIf zaehler4 = 3 Then
                            ' zaehler4 reaches 3 only when pair 3 is the empty one, so Text13 and
                            ' Text14 are left out of the list.
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                            SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                            SaveText("      return retval", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("", Text1.Text & ".py")
                            SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                        End If
                    ElseIf TexCounted = 4 Then
                        ' With all four pairs complete, no choice is needed. The list holds all
                        ' four pairs in box order, starting with Text9/Text10.
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("def " & Text17.Text & "IDSwap(self):", Text1.Text & ".py")
                        SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py")
                        SaveText("      return retval", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        SaveText("", Text1.Text & ".py")
                        ' This is the last line the handler writes. The Sub then ends without a
                        ' further message, and the file is already closed because each SaveText
                        ' closes its own writer.
                        SaveText("Foundation.ShipDef." & Text17.Text & ".__dict__['SDT Entry'] = " & Text17.Text & "IDSwap", Text1.Text & ".py")
                    End If

                End If
            End If
        Else
            ' Declining the first prompt only shows a message, and no file is touched.
            MsgBox(lngarr(125).ToString, MsgBoxStyle.Information, lngarr(124).ToString)
        End If


    End Sub

End Class
