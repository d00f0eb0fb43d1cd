Module VistaCheck
    Public bVistaVariant As Boolean = True
    Public bVistaInstalled As Boolean = False
    Public Sub CheckOS()
        'proclaim the computer platform and version
        Dim sPlatform As String
        Dim iVer As Integer

        'Get operatingsystem ID as string. Eg. "4.0" or "5.0"
        'Take the first integer value

        sPlatform = My.Computer.Info.OSVersion
        ' Keep only the major version before the first dot, e.g. "6.1.7601.65536" becomes "6" and
        ' "10.0.19045.0" becomes "10".
        sPlatform = sPlatform.Split("."c)(0)
        iVer = CInt(sPlatform)

        'Take action depend on platform
        If iVer < 6 Then ' not vista
            Exit Sub
        Else
            bVistaInstalled = True
            ' True marks this build as the Vista build itself, so there is nothing to switch to.
            If bVistaVariant = True Then
                Exit Sub
            End If
            Call FirstRunCheck()
        End If
    End Sub
    Public Sub FirstRunCheck()
        Dim iLinesCount As Integer
        Dim ReadFirstRun As IO.StreamReader
        Dim WriteFirstRun As IO.StreamWriter
        Dim sModeA As String
        Dim sModeB As String

        If IO.File.Exists(AppPath() & "\firstrun.ini") = False Then
            WriteFirstRun = IO.File.CreateText(AppPath() & "\firstrun.ini")
            WriteFirstRun.WriteLine("Yes")
            WriteFirstRun.Close()
        End If
        'verify the number of lines, must be 2
        ReadFirstRun = IO.File.OpenText(AppPath() & "\firstrun.ini")
        While ReadFirstRun.Peek <> -1
            ReadFirstRun.ReadLine()
            iLinesCount += 1
        End While
        ReadFirstRun.Close()
        ' Only more than two lines resets the file. An empty or one-line file is kept, and an
        ' empty one never shows the question.
        If iLinesCount > 2 Then
            IO.File.Delete(AppPath() & "\firstrun.ini")
            WriteFirstRun = IO.File.CreateText(AppPath() & "\firstrun.ini")
            WriteFirstRun.WriteLine("Yes")
            WriteFirstRun.Close()
        End If
        ReadFirstRun = IO.File.OpenText(AppPath() & "\firstrun.ini")
        sModeA = ReadFirstRun.ReadLine
        sModeB = ReadFirstRun.ReadLine
        ReadFirstRun.Close()
        ' Line one "Yes" means the user has not been asked yet. Line two "Yes" means hand over to
        ' the Vista build.
        If sModeA = "Yes" Then
            If MsgBox(Form1.lngarr(355).ToString, MsgBoxStyle.YesNo, Form1.lngarr(354).ToString) = MsgBoxResult.Yes Then
                ' If the Vista build is missing, write "No" twice so the question is not asked
                ' again and no later start tries to hand over.
                If IO.File.Exists(AppPath() & "\BCSMC-vista.exe") = False Then
                    IO.File.Delete(AppPath() & "\firstrun.ini")
                    WriteFirstRun = IO.File.CreateText(AppPath() & "\firstrun.ini")
                    WriteFirstRun.WriteLine("No")
                    WriteFirstRun.WriteLine("No")
                    WriteFirstRun.Close()
                    MsgBox(Form1.lngarr(357).ToString, MsgBoxStyle.Critical, Form1.lngarr(356).ToString)
                    Exit Sub
                End If
                ' Record "No" then "Yes" before starting the Vista build, so later starts skip the
                ' question and CheckRunSettings hands over. This stays written even if the start
                ' below fails.
                IO.File.Delete(AppPath() & "\firstrun.ini")
                WriteFirstRun = IO.File.CreateText(AppPath() & "\firstrun.ini")
                WriteFirstRun.WriteLine("No")
                WriteFirstRun.WriteLine("Yes")
                WriteFirstRun.Close()
                Try
                    Dim process As System.Diagnostics.Process
                    process = System.Diagnostics.Process.Start(AppPath() & "\BCSMC-vista.exe")
                    ' This releases the process handle only. The started build keeps running.
                    process.Close()
                Catch ex As Exception
                    MsgBox(Form1.lngarr(359).ToString, MsgBoxStyle.Critical, Form1.lngarr(358).ToString)
                    ' With no build started, this one keeps running.
                    Exit Sub
                End Try
                ' End stops this whole program after the form closes, so only the started build
                ' remains.
                Form1.Close()
                End
            Else
                IO.File.Delete(AppPath() & "\firstrun.ini")
                WriteFirstRun = IO.File.CreateText(AppPath() & "\firstrun.ini")
                WriteFirstRun.WriteLine("No")
                WriteFirstRun.WriteLine("No")
                WriteFirstRun.Close()
            End If
        End If
    End Sub
    Public Sub CheckRunSettings()
        'proclaim the computer platform and version
        If bVistaVariant = True Then
            Exit Sub
        End If
        Dim sPlatform As String
        Dim iVer As Integer
        Dim iLinesCount As Integer
        Dim ReadFirstRun As IO.StreamReader
        Dim sModeA As String
        Dim sModeB As String
        Dim bVistaBinary As Boolean
        'Get operatingsystem ID as string. Eg. "4.0" or "5.0"
        'Take the first integer value
        sPlatform = My.Computer.Info.OSVersion
        sPlatform = sPlatform.Split("."c)(0)
        iVer = CInt(sPlatform)

        'Take action depend on platform
        If iVer < 6 Then ' not vista
            Exit Sub
        End If
        If IO.File.Exists(AppPath() & "\firstrun.ini") = False Then
            Exit Sub
        End If
        'verify the number of lines, must be 2
        ReadFirstRun = IO.File.OpenText(AppPath() & "\firstrun.ini")
        While ReadFirstRun.Peek <> -1
            ReadFirstRun.ReadLine()
            iLinesCount += 1
        End While
        ReadFirstRun.Close()
        ' Exactly two lines are needed. A fresh one-line "Yes" file means the question has not
        ' been answered yet.
        If iLinesCount <> 2 Then
            Exit Sub
        End If

        ReadFirstRun = IO.File.OpenText(AppPath() & "\firstrun.ini")
        sModeA = ReadFirstRun.ReadLine
        sModeB = ReadFirstRun.ReadLine
        ReadFirstRun.Close()
        If sModeA = "Yes" Then
            Exit Sub
        End If
        If sModeB <> "Yes" Then
            Exit Sub
        End If

        ' start BCSMC-vista
        bVistaBinary = False
        sFileName = Command()
        ' Quotes are stripped, and the path is quoted again when it is handed over, so a path with
        ' spaces stays one argument. An empty result starts the Vista build without arguments.
        sFileName = sFileName.Replace("""", "")  'remove " char
        If sFileName <> "" Then
            bVistaBinary = True
        End If
        Try
            If bVistaBinary Then
                Dim process As System.Diagnostics.Process
                process = System.Diagnostics.Process.Start(AppPath() & "\BCSMC-vista.exe", """" & sFileName & """")
                process.Close()
            Else
                Dim process As System.Diagnostics.Process
                process = System.Diagnostics.Process.Start(AppPath() & "\BCSMC-vista.exe")
                process.Close()
            End If
        Catch ex As Exception
            MsgBox("Cannot start BCSMC-vista.exe", MsgBoxStyle.Critical, "Critical Error")
            ' With no build started, this one keeps running.
            Exit Sub
        End Try
        Form1.Close()
        End
    End Sub
End Module
