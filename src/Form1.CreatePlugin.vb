' Generates a Python ship-definition script for the Foundation module from the values typed into
' Form1's text boxes when Command2 is clicked. Control runs through a confirmation prompt, folder
' creation, an optional overwrite prompt and required-field checks. It then makes a long series of
' SaveText calls, each carrying one line of the script, into a file named Text1 plus ".py". The
' text in Text4 selects which Foundation constructor is written, and up to four pairs of texture
' boxes decide the shape of an optional IDSwap function. The form's boxes are the only input, and
' all of them are emptied once the script has been written.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Partial Public Class Form1

	''' <summary>
	''' Builds the whole script in one pass. Text1 supplies the file name, the abbrev value and the
	''' ShipDef attribute name, so one box feeds every line that names the ship. Text2, Text3 and
	''' Text5 hold the icon name, long name and description, and Text4 holds the menu group. Text6
	''' holds the optional SubMenu, Text7 and Text8 hold the warp values, and Text9 to Text16 hold
	''' four texture pairs. Every message and caption text is taken from the lngarr array by index.
	''' </summary>
	Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
		' Nothing at all happens unless the user answers Yes here. Answering No only reaches the
		' informational message in the final Else branch.
		If MsgBox(lngarr(127).ToString, MsgBoxStyle.YesNo, lngarr(126).ToString) = vbYes Then

			' #######################################
			' Variable creation and initial values
			' #######################################
			Dim Status As Boolean = True, SubMenu As Boolean = True

			'*****************************
			' *** MAIN PROGRAM CODE ***
			'*****************************

			' #######################################
			' Create the folders for ship files and menu files
			' #######################################
			CreatePath()

			' #######################################
			' If a python file already has been made with this file name, overwrite it ?
			' #######################################
			If FileExists(Text1.Text & ".py") = True AndAlso Form2.RadioButton1.Checked = True Then
				' This prompt appears only when a file named after Text1 already exists and
				' Form2.RadioButton1 is checked. When that radio button is unchecked, an existing
				' file goes straight on to validation and is then reset by DestroyFile without any
				' question.
				If MsgBox(lngarr(129).ToString, MsgBoxStyle.YesNo, lngarr(128).ToString) = vbNo Then
					' Leaving here writes nothing. CreatePath has already run above, so its
					' folders exist even when the user declines the overwrite.
					Exit Sub ' Stop here
				End If
			End If

			' #######################################
			' is all required information added ?
			' #######################################
			If Text1.Text = "" Then
				' Text2 and Text5 are not checked, so an empty icon name or description is written
				' as ''.
				MsgBox(lngarr(131).ToString, MsgBoxStyle.Critical, lngarr(130).ToString)
				' Status starts as True and only ever flips to False. Each later check tests it
				' before showing its own message, so the user sees only the first failure. For
				' example, with Text1 and Text4 both empty, only the Text1 message appears, and no
				' file is written.
				Status = False
			End If

			' Text3 becomes longName in the script. The check is an exact comparison with the
			' empty string, so a box holding only spaces passes.
			If Text3.Text = "" Then
				' This guard suppresses the message when an earlier check has already failed. The
				' flag is still cleared below, so the write stays blocked either way.
				If Status = True Then
					MsgBox(lngarr(132).ToString, MsgBoxStyle.Critical, lngarr(130).ToString)
				End If
				' Status is set again even when it is already False, which keeps the rule simple:
				' any empty required box blocks the write.
				Status = False
			End If

			' Text4 is the menu group. Besides being required, its exact text is matched further
			' down to choose the Foundation constructor, so a typo here silently selects the
			' default branch.
			If Text4.Text = "" Then
				If Status = True Then
					MsgBox(lngarr(133).ToString, MsgBoxStyle.Critical, lngarr(130).ToString)
				End If
				Status = False
			End If

			' #######################################
			' Writes above information to a .py-file
			' #######################################
			If Status = True Then 'All the required information is available
				' The message is built from two lngarr entries around the file name, followed by
				' the text of Form2.TextBox1. It is shown before anything is written.
				MsgBox(lngarr(134).ToString & " " & Text1.Text & ".py " & lngarr(135).ToString & ": " & Form2.TextBox1.Text, MsgBoxStyle.Information, lngarr(136).ToString) ' Inform the user
				' The file must be reset before the first SaveText call. Every following call adds
				' one line in call order, so without this step a second run could leave old lines
				' alongside new ones.
				DestroyFile(Text1.Text & ".py") ' Reset the file (deletes the current $$$$$$$.py-file
				' The header lines start with '#', so Python ignores them when the script runs;
				' version is appended to the second header line as text.
				SaveText("##### Created by:", Text1.Text & ".py") ' Header info for the file ...
				SaveText("##### Bridge Commander Ship Menu Creator " & version, Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				' The generated code refers to App.SPECIES_GALAXY and to the Foundation names
				' below, so both imports must come before those lines.
				SaveText("import App", Text1.Text & ".py") ' Obligatory lines
				SaveText("import Foundation", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				' Text1 is placed between single quotes as typed, as are Text4, Text6 and the
				' texture boxes further down. Only Text2, Text3 and Text5 pass through PythonText
				' before being written.
				SaveText("abbrev = '" & Text1.Text & "'", Text1.Text & ".py") ' Obligatory line for the script
				' Text2 is not among the required fields, so an empty icon box produces iconName =
				' ''.
				SaveText("iconName = '" & PythonText(Text2.Text) & "'", Text1.Text & ".py") ' Obligatory line for the script
				SaveText("longName = '" & PythonText(Text3.Text) & "'", Text1.Text & ".py") ' Obligatory line for the script
				SaveText("shipFile = '" & Text1.Text & "'", Text1.Text & ".py") ' Obligatory line for the script
				' The species line is fixed and does not depend on any box.
				SaveText("species = App.SPECIES_GALAXY", Text1.Text & ".py") ' Obligatory line for the script'

				' If a SubMenu is available, do this: otherwise do that
				If Text6.Text = "" Then
					' With no SubMenu text, the Python variable SubMenu is never defined; only a
					' comment line is written. That is why every branch below checks the VB flag
					' and leaves the 'SubMenu' key out of the dictionary, since referring to an
					' undefined name would fail when the script runs.
					SaveText("# SubMenu", Text1.Text & ".py") ' Obligatory line for the script'
					' The VB SubMenu flag starts as True and is cleared only here. Each menu-group
					' branch reads it to choose between its two constructor lines.
					SubMenu = False
				Else
					' Text6 is written without PythonText. The script variable shares its name
					' with the VB flag, but the two are unrelated.
					SaveText("SubMenu = '" & Text6.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
				End If

				' If a baseship is to be created, do this:
				If Text4.Text = "Bases" Then
					' The Bases branch differs from the others in two ways. It uses StarBaseDef,
					' and it writes an empty playerMenuGroup instead of repeating Text4.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					' An empty Python string is false, so the later 'if playerMenuGroup:' line
					' skips RegisterQBPlayerShipMenu for bases. Only the RegisterQBShipMenu call
					' runs for them.
					SaveText("playerMenuGroup = ''", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						' This is the form without a SubMenu: the dictionary carries exactly name,
						' iconName and shipFile, matching the three variables written above.
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.StarBaseDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						' This form adds the 'SubMenu' key, which is valid only because the
						' SubMenu variable was defined a few lines earlier.
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.StarBaseDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					' In this branch both warp lines are always written as comments; Text7 and
					' Text8 are not read, even when they hold values.
					SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					' The description is the last line of every branch, so the shared registration
					' lines that follow always come after it.
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")

					' If a Fed ship were to be created, this code is run
				ElseIf Text4.Text = "Fed Ships" Then
					' Every faction branch from here down has the same layout. Both menuGroup and
					' playerMenuGroup take the Text4 text, then the constructor line follows, then
					' the two warp lines, then the description. Only the constructor name changes
					' from one branch to the next.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						' FedShipDef takes the same arguments as every other constructor here;
						' only the called name differs.
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.FedShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.FedShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					' If statement to see whether the user has defined a maxwarp / cruise warp. IF not, a mark is put before that value:
					If Text7.Text = "" Then
						' An empty Text7 produces a commented-out attribute, so the script leaves
						' fMaxWarp unset instead of assigning an empty value.
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						' The box text is written directly into the expression. For example, Text7
						' = "9" writes "fMaxWarp = 9 + 0.0", which Python evaluates to the float
						' 9.0, whereas a bare 9 would stay an integer.
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						' Text8 follows the same rule as Text7. For example, "6" becomes
						' "fCruiseWarp = 6 + 0.0", which Python evaluates to 6.0.
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


					' If a Card ship were to be created, this code is run
				ElseIf Text4.Text = "Card Ships" Then
					' This branch is identical to the Fed branch except that its constructor is
					' Foundation.CardShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.CardShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.CardShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


					' If a Klingon ship were to be created, this code is run
				ElseIf Text4.Text = "Klingon Ships" Then
					' The Klingon branch follows the same layout; its constructor is
					' Foundation.KlingonShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.KlingonShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.KlingonShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


					' If a Ferengi ship were to be created, this code is run
				ElseIf Text4.Text = "Ferengi Ships" Then
					' The Ferengi branch follows the same layout; its constructor is
					' Foundation.FerengiShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.FerengiShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.FerengiShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


					' If a Kessok ship were to be created, this code is run
				ElseIf Text4.Text = "Kessok Ships" Then
					' The Kessok branch follows the same layout; its constructor is
					' Foundation.KessokShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.KessokShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.KessokShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


					' If a Romulan ship were to be created, this code is run
				ElseIf Text4.Text = "Romulan Ships" Then
					' The Romulan branch follows the same layout; its constructor is
					' Foundation.RomulanShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.RomulanShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.RomulanShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


				ElseIf Text4.Text = "Dominion Ships" Then
					' The Dominion branch follows the same layout; its constructor is
					' Foundation.DominionShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.DominionShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.DominionShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


					' If a Borg ship were to be created, this code is run
				ElseIf Text4.Text = "Borg Ships" Then
					' The Borg branch follows the same layout; its constructor is
					' Foundation.BorgShipDef.
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.BorgShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.BorgShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")


				Else
					' Default code is run for any other menuGroup
					SaveText("menuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					' The fallback branch handles any Text4 value that matched none of the names
					' above, including names typed with different spacing. It uses the plain
					' Foundation.ShipDef constructor but otherwise writes the same lines as the
					' faction branches.
					SaveText("playerMenuGroup = '" & Text4.Text & "'", Text1.Text & ".py") ' Obligatory line for the script'
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If SubMenu = False Then
						' Whichever branch ran, the new definition is stored as an attribute of
						' Foundation.ShipDef named after Text1. The registration lines below reach
						' it through that same attribute.
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.ShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile })", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & " = Foundation.ShipDef(abbrev, species, { 'name': longName, 'iconName': iconName, 'shipFile': shipFile, 'SubMenu': SubMenu })", Text1.Text & ".py")
					End If
					SaveText("", Text1.Text & ".py")
					SaveText("", Text1.Text & ".py")
					If Text7.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fMaxWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fMaxWarp = " & Text7.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					If Text8.Text = "" Then
						SaveText("# Foundation.ShipDef." & Text1.Text & ".fCruiseWarp", Text1.Text & ".py")
					Else
						SaveText("Foundation.ShipDef." & Text1.Text & ".fCruiseWarp = " & Text8.Text & " + 0.0   # 0.0 makes sure that the number is a decimal number", Text1.Text & ".py")
					End If
					SaveText("Foundation.ShipDef." & Text1.Text & ".desc = '" & PythonText(Text5.Text) & "'", Text1.Text & ".py")
				End If


				SaveText("", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				' The shared tail starts here, so it is written once after whichever menu-group
				' branch ran. Each 'if' is a one-line Python statement, so the register call only
				' runs when the group string is non-empty.
				SaveText("if menuGroup:           Foundation.ShipDef." & Text1.Text & ".RegisterQBShipMenu(menuGroup)", Text1.Text & ".py") ' Obligatory lines for the script'
				' In the Bases case this condition is false, because playerMenuGroup was written
				' as ''.
				SaveText("if playerMenuGroup:     Foundation.ShipDef." & Text1.Text & ".RegisterQBPlayerShipMenu(playerMenuGroup)", Text1.Text & ".py") ' Obligatory lines for the script'
				SaveText("", Text1.Text & ".py")
				SaveText("", Text1.Text & ".py")
				' The two body lines below are indented six spaces under this 'if', and Python
				' needs that indentation to treat them as the body. When shipList already has an
				' entry under longName, element 2 of its friendlyDetails and enemyDetails is
				' copied onto the definition.
				SaveText("if Foundation.shipList._keyList.has_key(longName):", Text1.Text & ".py") ' Some obligatory lines for the script
				SaveText("      Foundation.ShipDef.__dict__[longName].friendlyDetails[2] = Foundation.shipList[longName].friendlyDetails[2]", Text1.Text & ".py") ' Some obligatory lines for the script
				SaveText("      Foundation.ShipDef.__dict__[longName].enemyDetails[2] = Foundation.shipList[longName].enemyDetails[2]", Text1.Text & ".py") ' Some obligatory lines for the script

				' A pair counts only when both of its boxes are filled, so a pair with one empty box
				' is left out of the count and out of the script. With no complete pair, none of
				' the branches below runs and no IDSwap function is written.
				Dim TexCounted As Integer = 0 ' new
				' #####################################################
				' Newer code: the counting of the numbers:
				' #####################################################
				' Processing skin is calculated on how many values from each line is entered:
				'
				If Text9.Text <> "" And Text10.Text <> "" Then TexCounted = TexCounted + 1
				' Each pair adds at most one to TexCounted, so the result ranges from 0 to 4. VB's
				' And evaluates both sides here, which is harmless because the operands are plain
				' string comparisons.
				If Text11.Text <> "" And Text12.Text <> "" Then TexCounted = TexCounted + 1
				If Text13.Text <> "" And Text14.Text <> "" Then TexCounted = TexCounted + 1
				If Text15.Text <> "" And Text16.Text <> "" Then TexCounted = TexCounted + 1
				'
				' #####################################################
				' Split processing into how many rows has information: ' TexCounted = number of SDTs to be processed!
				' #####################################################
					' 1 ROW of skin: ##########################################################################
				If TexCounted = 1 Then

					' With one complete pair, the ElseIf chain picks that pair. For example, if
					' only Text13 and Text14 are filled, the LEFT BACK branch writes [['Text13',
					' 'Text14']]. Every block writes the same nine lines; only the texture list
					' differs.
					If Text9.Text <> "" And Text10.Text <> "" Then ' LEFT FRONT
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						' Each texture pair becomes a two-string list inside 'Textures', with the
						' values written between single quotes exactly as typed.
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						' The function is stored under the 'SDT Entry' key of the definition's
						' attribute dictionary, and must come after the def line so the name
						' exists when this line runs.
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text11.Text <> "" And Text12.Text <> "" Then ' RIGHT FRONT
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text13.Text <> "" And Text14.Text <> "" Then ' LEFT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text15.Text <> "" And Text16.Text <> "" Then ' RIGHT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					End If

					' 2 ROWS of skin: ##########################################################################
				ElseIf TexCounted = 2 Then

					' With exactly two complete pairs, exactly one of these six conditions holds,
					' so the order of the ElseIf chain does not change the result. The pairs are
					' always listed in ascending box order.
					If Text9.Text <> "" And Text10.Text <> "" And Text11.Text <> "" And Text12.Text <> "" Then ' LEFT FRONT & RIGHT FRONT
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text9.Text <> "" And Text10.Text <> "" And Text13.Text <> "" And Text14.Text <> "" Then ' LEFT FRONT & LEFT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text9.Text <> "" And Text10.Text <> "" And Text15.Text <> "" And Text16.Text <> "" Then ' LEFT FRONT & RIGHT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text11.Text <> "" And Text12.Text <> "" And Text13.Text <> "" And Text14.Text <> "" Then ' RIGHT FRONT & LEFT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text11.Text <> "" And Text12.Text <> "" And Text15.Text <> "" And Text16.Text <> "" Then ' RIGHT FRONT & RIGHT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf Text13.Text <> "" And Text14.Text <> "" And Text15.Text <> "" And Text16.Text <> "" Then ' LEFT BACK & RIGHT BACK
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					End If

					' 3 ROWS of skin: ##########################################################################
				ElseIf TexCounted = 3 Then
					' Each of these counters tallies one fixed set of three pairs. A counter
					' reaches 3 only when all three of its pairs are complete, so with TexCounted
					' = 3 exactly one counter does.
					Dim LeftFront As Integer = 0
					Dim LeftBack As Integer = 0
					Dim RightFront As Integer = 0
					Dim RightBack As Integer = 0

					' The pair in Text9 and Text10 feeds every counter except LeftBack. Likewise,
					' Text11/12 skips RightFront, Text13/14 skips RightBack, and Text15/16 skips
					' LeftFront, so each counter names the set that leaves one pair out.
					If Text9.Text <> "" And Text10.Text <> "" Then LeftFront = LeftFront + 1 : RightFront = RightFront + 1 : RightBack = RightBack + 1
					If Text11.Text <> "" And Text12.Text <> "" Then LeftFront = LeftFront + 1 : LeftBack = LeftBack + 1 : RightBack = RightBack + 1
					If Text13.Text <> "" And Text14.Text <> "" Then LeftFront = LeftFront + 1 : LeftBack = LeftBack + 1 : RightFront = RightFront + 1
					If Text15.Text <> "" And Text16.Text <> "" Then LeftBack = LeftBack + 1 : RightFront = RightFront + 1 : RightBack = RightBack + 1

					' For example, with pairs Text9/10, Text11/12 and Text15/16 filled, the
					' counters come out as LeftFront 2, LeftBack 2, RightFront 2 and RightBack 3.
					' The RightBack branch therefore writes exactly those three pairs.
					If LeftFront = 3 Then
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf LeftBack = 3 Then
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf RightFront = 3 Then
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					ElseIf RightBack = 3 Then
						SaveText("", Text1.Text & ".py") '1
						SaveText("", Text1.Text & ".py") '2
						SaveText("", Text1.Text & ".py") '3
						SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
						SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
						SaveText("      return retval", Text1.Text & ".py") '6
						SaveText("", Text1.Text & ".py") '7
						SaveText("", Text1.Text & ".py") '8
						SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
					End If

					' 4 ROWS of skin: ##########################################################################
				ElseIf TexCounted = 4 Then
					' With all four pairs complete, no selection is needed, and the list holds all
					' of them in box order.
					SaveText("", Text1.Text & ".py") '1
					SaveText("", Text1.Text & ".py") '2
					SaveText("", Text1.Text & ".py") '3
					SaveText("def " & Text1.Text & "IDSwap(self):", Text1.Text & ".py") '4
					SaveText("      retval = {'Textures': [['" & Text9.Text & "', '" & Text10.Text & "'], ['" & Text11.Text & "', '" & Text12.Text & "'], ['" & Text13.Text & "', '" & Text14.Text & "'], ['" & Text15.Text & "', '" & Text16.Text & "']]}", Text1.Text & ".py") '5
					SaveText("      return retval", Text1.Text & ".py") '6
					SaveText("", Text1.Text & ".py") '7
					SaveText("", Text1.Text & ".py") '8
					SaveText("Foundation.ShipDef." & Text1.Text & ".__dict__['SDT Entry'] = " & Text1.Text & "IDSwap", Text1.Text & ".py") '9
				End If

				' The boxes are cleared only after a successful write. When validation fails, this
				' code is not reached and the user's entries stay in place for correction.
				Text1.Text = "" 'Resets the values in the screen
				Text2.Text = ""
				Text3.Text = ""
				Text4.Text = ""
				Text5.Text = ""
				Text6.Text = ""
				Text7.Text = ""
				Text8.Text = ""
				Text9.Text = ""
				Text10.Text = ""
				Text11.Text = ""
				Text12.Text = ""
				Text13.Text = ""
				Text14.Text = ""
				Text15.Text = ""
				Text16.Text = ""
				Text17.Text = ""

			End If
		Else
			' This runs only when the first confirmation is answered No; its text and caption are
			' taken from lngarr like the other prompts.
			MsgBox(lngarr(138).ToString, MsgBoxStyle.Information, lngarr(137).ToString)
		End If
	End Sub

End Class
